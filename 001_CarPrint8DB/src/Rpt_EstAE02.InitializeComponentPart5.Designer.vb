Partial Public Class Rpt_EstAE02
    Inherits DataDynamics.ActiveReports.ActiveReport3
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Me.lblGrade.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblGrade.Border.LeftColor = System.Drawing.Color.Black
        Me.lblGrade.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblGrade.Border.RightColor = System.Drawing.Color.Black
        Me.lblGrade.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblGrade.Border.TopColor = System.Drawing.Color.Black
        Me.lblGrade.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblGrade.Height = 0.16!
        Me.lblGrade.HyperLink = Nothing
        Me.lblGrade.Left = 6.0!
        Me.lblGrade.Name = "lblGrade"
        Me.lblGrade.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblGrade.Text = "lblGrade"
        Me.lblGrade.Top = 1.86!
        Me.lblGrade.Width = 1.6!
        '
        'lblTorokuNo
        '
        Me.lblTorokuNo.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTorokuNo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTorokuNo.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTorokuNo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTorokuNo.Border.RightColor = System.Drawing.Color.Black
        Me.lblTorokuNo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTorokuNo.Border.TopColor = System.Drawing.Color.Black
        Me.lblTorokuNo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTorokuNo.Height = 0.16!
        Me.lblTorokuNo.HyperLink = Nothing
        Me.lblTorokuNo.Left = 1.05!
        Me.lblTorokuNo.Name = "lblTorokuNo"
        Me.lblTorokuNo.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblTorokuNo.Text = "lblTorokuhi"
        Me.lblTorokuNo.Top = 2.19333!
        Me.lblTorokuNo.Width = 1.8!
        '
        'lblShakenbi
        '
        Me.lblShakenbi.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShakenbi.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShakenbi.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShakenbi.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShakenbi.Border.RightColor = System.Drawing.Color.Black
        Me.lblShakenbi.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShakenbi.Border.TopColor = System.Drawing.Color.Black
        Me.lblShakenbi.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShakenbi.Height = 0.16!
        Me.lblShakenbi.HyperLink = Nothing
        Me.lblShakenbi.Left = 2.9!
        Me.lblShakenbi.Name = "lblShakenbi"
        Me.lblShakenbi.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblShakenbi.Text = "lblShakenbi"
        Me.lblShakenbi.Top = 2.19333!
        Me.lblShakenbi.Width = 2.05!
        '
        'lblNenshiki
        '
        Me.lblNenshiki.Border.BottomColor = System.Drawing.Color.Black
        Me.lblNenshiki.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNenshiki.Border.LeftColor = System.Drawing.Color.Black
        Me.lblNenshiki.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNenshiki.Border.RightColor = System.Drawing.Color.Black
        Me.lblNenshiki.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNenshiki.Border.TopColor = System.Drawing.Color.Black
        Me.lblNenshiki.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNenshiki.Height = 0.16!
        Me.lblNenshiki.HyperLink = Nothing
        Me.lblNenshiki.Left = 1.05!
        Me.lblNenshiki.Name = "lblNenshiki"
        Me.lblNenshiki.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblNenshiki.Text = "lblNenshiki"
        Me.lblNenshiki.Top = 2.36!
        Me.lblNenshiki.Width = 1.8!
        '
        'lblHaikiryo
        '
        Me.lblHaikiryo.Border.BottomColor = System.Drawing.Color.Black
        Me.lblHaikiryo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHaikiryo.Border.LeftColor = System.Drawing.Color.Black
        Me.lblHaikiryo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHaikiryo.Border.RightColor = System.Drawing.Color.Black
        Me.lblHaikiryo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHaikiryo.Border.TopColor = System.Drawing.Color.Black
        Me.lblHaikiryo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHaikiryo.Height = 0.16!
        Me.lblHaikiryo.HyperLink = Nothing
        Me.lblHaikiryo.Left = 3.48!
        Me.lblHaikiryo.Name = "lblHaikiryo"
        Me.lblHaikiryo.Style = "text-align: right; font-size: 5pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblHaikiryo.Text = "1234567891234567890123401234"
        Me.lblHaikiryo.Top = 2.02!
        Me.lblHaikiryo.Width = 0.62!
        '
        'lblColor
        '
        Me.lblColor.Border.BottomColor = System.Drawing.Color.Black
        Me.lblColor.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblColor.Border.LeftColor = System.Drawing.Color.Black
        Me.lblColor.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblColor.Border.RightColor = System.Drawing.Color.Black
        Me.lblColor.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblColor.Border.TopColor = System.Drawing.Color.Black
        Me.lblColor.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblColor.Height = 0.16!
        Me.lblColor.HyperLink = Nothing
        Me.lblColor.Left = 6.0!
        Me.lblColor.Name = "lblColor"
        Me.lblColor.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblColor.Text = "lblColor"
        Me.lblColor.Top = 2.0266!
        Me.lblColor.Width = 1.6!
        '
        'lblSokoKyori
        '
        Me.lblSokoKyori.Border.BottomColor = System.Drawing.Color.Black
        Me.lblSokoKyori.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSokoKyori.Border.LeftColor = System.Drawing.Color.Black
        Me.lblSokoKyori.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSokoKyori.Border.RightColor = System.Drawing.Color.Black
        Me.lblSokoKyori.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSokoKyori.Border.TopColor = System.Drawing.Color.Black
        Me.lblSokoKyori.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSokoKyori.Height = 0.16!
        Me.lblSokoKyori.HyperLink = Nothing
        Me.lblSokoKyori.Left = 3.1!
        Me.lblSokoKyori.Name = "lblSokoKyori"
        Me.lblSokoKyori.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblSokoKyori.Text = "lblSokoKyori"
        Me.lblSokoKyori.Top = 2.36!
        Me.lblSokoKyori.Width = 1.63!
        '
        'lblShadaiBango
        '
        Me.lblShadaiBango.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShadaiBango.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShadaiBango.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShadaiBango.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShadaiBango.Border.RightColor = System.Drawing.Color.Black
        Me.lblShadaiBango.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShadaiBango.Border.TopColor = System.Drawing.Color.Black
        Me.lblShadaiBango.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShadaiBango.Height = 0.16!
        Me.lblShadaiBango.HyperLink = Nothing
        Me.lblShadaiBango.Left = 5.5!
        Me.lblShadaiBango.Name = "lblShadaiBango"
        Me.lblShadaiBango.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblShadaiBango.Text = "lblShadaiBango"
        Me.lblShadaiBango.Top = 2.19333!
        Me.lblShadaiBango.Width = 2.0!
        '
        'lblTenkenBo
        '
        Me.lblTenkenBo.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTenkenBo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTenkenBo.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTenkenBo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTenkenBo.Border.RightColor = System.Drawing.Color.Black
        Me.lblTenkenBo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTenkenBo.Border.TopColor = System.Drawing.Color.Black
        Me.lblTenkenBo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTenkenBo.Height = 0.16!
        Me.lblTenkenBo.HyperLink = Nothing
        Me.lblTenkenBo.Left = 5.5!
        Me.lblTenkenBo.Name = "lblTenkenBo"
        Me.lblTenkenBo.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblTenkenBo.Text = "lblTenkenBo"
        Me.lblTenkenBo.Top = 2.36!
        Me.lblTenkenBo.Width = 0.43!
        '
        'lblShiyou
        '
        Me.lblShiyou.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShiyou.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShiyou.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShiyou.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShiyou.Border.RightColor = System.Drawing.Color.Black
        Me.lblShiyou.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShiyou.Border.TopColor = System.Drawing.Color.Black
        Me.lblShiyou.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShiyou.Height = 0.16!
        Me.lblShiyou.HyperLink = Nothing
        Me.lblShiyou.Left = 6.75!
        Me.lblShiyou.Name = "lblShiyou"
        Me.lblShiyou.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblShiyou.Text = "lblShiyou"
        Me.lblShiyou.Top = 2.36!
        Me.lblShiyou.Width = 0.8!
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
        Me.lblTaxInfo.Height = 0.16!
        Me.lblTaxInfo.HyperLink = Nothing
        Me.lblTaxInfo.Left = 0.2!
        Me.lblTaxInfo.Name = "lblTaxInfo"
        Me.lblTaxInfo.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblTaxInfo.Text = "lblTaxInfo"
        Me.lblTaxInfo.Top = 2.526667!
        Me.lblTaxInfo.Width = 2.31!
        '
        'lblFuzokuNm1
        '
        Me.lblFuzokuNm1.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuNm1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm1.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuNm1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm1.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuNm1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm1.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuNm1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm1.Height = 0.16!
        Me.lblFuzokuNm1.HyperLink = Nothing
        Me.lblFuzokuNm1.Left = 4.06!
        Me.lblFuzokuNm1.Name = "lblFuzokuNm1"
        Me.lblFuzokuNm1.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblFuzokuNm1.Text = "lblFuzokuNm1"
        Me.lblFuzokuNm1.Top = 2.86!
        Me.lblFuzokuNm1.Width = 2.31!
        '
        'lblNebiki
        '
        Me.lblNebiki.Border.BottomColor = System.Drawing.Color.Black
        Me.lblNebiki.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNebiki.Border.LeftColor = System.Drawing.Color.Black
        Me.lblNebiki.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNebiki.Border.RightColor = System.Drawing.Color.Black
        Me.lblNebiki.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNebiki.Border.TopColor = System.Drawing.Color.Black
        Me.lblNebiki.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNebiki.Height = 0.16!
        Me.lblNebiki.HyperLink = Nothing
        Me.lblNebiki.Left = 0.35!
        Me.lblNebiki.Name = "lblNebiki"
        Me.lblNebiki.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblNebiki.Text = "値引き金額"
        Me.lblNebiki.Top = 2.86!
        Me.lblNebiki.Width = 1.15!
        '
        'lblKazeitaishoRitsu
        '
        Me.lblKazeitaishoRitsu.Border.BottomColor = System.Drawing.Color.Black
        Me.lblKazeitaishoRitsu.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeitaishoRitsu.Border.LeftColor = System.Drawing.Color.Black
        Me.lblKazeitaishoRitsu.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeitaishoRitsu.Border.RightColor = System.Drawing.Color.Black
        Me.lblKazeitaishoRitsu.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeitaishoRitsu.Border.TopColor = System.Drawing.Color.Black
        Me.lblKazeitaishoRitsu.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeitaishoRitsu.Height = 0.16!
        Me.lblKazeitaishoRitsu.HyperLink = Nothing
        Me.lblKazeitaishoRitsu.Left = 1.2!
        Me.lblKazeitaishoRitsu.Name = "lblKazeitaishoRitsu"
        Me.lblKazeitaishoRitsu.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblKazeitaishoRitsu.Text = "5"
        Me.lblKazeitaishoRitsu.Top = 3.026666!
        Me.lblKazeitaishoRitsu.Width = 0.3!
        '
        'lblFuzokuhinRitsu
        '
        Me.lblFuzokuhinRitsu.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuhinRitsu.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuhinRitsu.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuhinRitsu.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuhinRitsu.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuhinRitsu.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuhinRitsu.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuhinRitsu.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuhinRitsu.Height = 0.16!
        Me.lblFuzokuhinRitsu.HyperLink = Nothing
        Me.lblFuzokuhinRitsu.Left = 1.2!
        Me.lblFuzokuhinRitsu.Name = "lblFuzokuhinRitsu"
        Me.lblFuzokuhinRitsu.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblFuzokuhinRitsu.Text = "5"
        Me.lblFuzokuhinRitsu.Top = 3.193333!
        Me.lblFuzokuhinRitsu.Width = 0.3!
        '
        'lblTokubetsuShiyouRitsu
        '
        Me.lblTokubetsuShiyouRitsu.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTokubetsuShiyouRitsu.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuShiyouRitsu.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTokubetsuShiyouRitsu.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuShiyouRitsu.Border.RightColor = System.Drawing.Color.Black
        Me.lblTokubetsuShiyouRitsu.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuShiyouRitsu.Border.TopColor = System.Drawing.Color.Black
        Me.lblTokubetsuShiyouRitsu.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuShiyouRitsu.Height = 0.16!
        Me.lblTokubetsuShiyouRitsu.HyperLink = Nothing
        Me.lblTokubetsuShiyouRitsu.Left = 1.2!
        Me.lblTokubetsuShiyouRitsu.Name = "lblTokubetsuShiyouRitsu"
        Me.lblTokubetsuShiyouRitsu.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblTokubetsuShiyouRitsu.Text = "5"
        Me.lblTokubetsuShiyouRitsu.Top = 3.36!
        Me.lblTokubetsuShiyouRitsu.Width = 0.3!
        '
        'lblHontaiYobi
        '
        Me.lblHontaiYobi.Border.BottomColor = System.Drawing.Color.Black
        Me.lblHontaiYobi.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHontaiYobi.Border.LeftColor = System.Drawing.Color.Black
        Me.lblHontaiYobi.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHontaiYobi.Border.RightColor = System.Drawing.Color.Black
        Me.lblHontaiYobi.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHontaiYobi.Border.TopColor = System.Drawing.Color.Black
        Me.lblHontaiYobi.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHontaiYobi.Height = 0.16!
        Me.lblHontaiYobi.HyperLink = Nothing
        Me.lblHontaiYobi.Left = 0.24!
        Me.lblHontaiYobi.Name = "lblHontaiYobi"
        Me.lblHontaiYobi.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblHontaiYobi.Text = "lblHontaiYobi"
        Me.lblHontaiYobi.Top = 3.526666!
        Me.lblHontaiYobi.Width = 1.3!
        '
        'lblHontaiNebiki
        '
        Me.lblHontaiNebiki.Border.BottomColor = System.Drawing.Color.Black
        Me.lblHontaiNebiki.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHontaiNebiki.Border.LeftColor = System.Drawing.Color.Black
        Me.lblHontaiNebiki.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHontaiNebiki.Border.RightColor = System.Drawing.Color.Black
        Me.lblHontaiNebiki.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHontaiNebiki.Border.TopColor = System.Drawing.Color.Black
        Me.lblHontaiNebiki.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHontaiNebiki.Height = 0.16!
        Me.lblHontaiNebiki.HyperLink = Nothing
        Me.lblHontaiNebiki.Left = 1.5!
        Me.lblHontaiNebiki.Name = "lblHontaiNebiki"
        Me.lblHontaiNebiki.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblHontaiNebiki.Text = "lblHontaiNebiki"
        Me.lblHontaiNebiki.Top = 2.86!
        Me.lblHontaiNebiki.Width = 1.1!
        '
        'lblKazeiTaishoGaku
        '
        Me.lblKazeiTaishoGaku.Border.BottomColor = System.Drawing.Color.Black
        Me.lblKazeiTaishoGaku.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiTaishoGaku.Border.LeftColor = System.Drawing.Color.Black
        Me.lblKazeiTaishoGaku.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiTaishoGaku.Border.RightColor = System.Drawing.Color.Black
        Me.lblKazeiTaishoGaku.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiTaishoGaku.Border.TopColor = System.Drawing.Color.Black
        Me.lblKazeiTaishoGaku.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiTaishoGaku.Height = 0.16!
        Me.lblKazeiTaishoGaku.HyperLink = Nothing
        Me.lblKazeiTaishoGaku.Left = 1.5!
        Me.lblKazeiTaishoGaku.Name = "lblKazeiTaishoGaku"
        Me.lblKazeiTaishoGaku.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblKazeiTaishoGaku.Text = "lblKazeiTaishoGaku"
        Me.lblKazeiTaishoGaku.Top = 3.026667!
        Me.lblKazeiTaishoGaku.Width = 1.1!
        '
        'lblFuzokuhin
        '
        Me.lblFuzokuhin.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuhin.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuhin.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuhin.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuhin.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuhin.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuhin.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuhin.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuhin.Height = 0.16!
        Me.lblFuzokuhin.HyperLink = Nothing
        Me.lblFuzokuhin.Left = 1.5!
        Me.lblFuzokuhin.Name = "lblFuzokuhin"
        Me.lblFuzokuhin.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblFuzokuhin.Text = "lblFuzokuhin"
        Me.lblFuzokuhin.Top = 3.193333!
        Me.lblFuzokuhin.Width = 1.1!
        '
        'lblTokubetsu
        '
        Me.lblTokubetsu.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTokubetsu.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsu.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTokubetsu.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsu.Border.RightColor = System.Drawing.Color.Black
        Me.lblTokubetsu.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsu.Border.TopColor = System.Drawing.Color.Black
        Me.lblTokubetsu.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsu.Height = 0.16!
        Me.lblTokubetsu.HyperLink = Nothing
        Me.lblTokubetsu.Left = 1.5!
        Me.lblTokubetsu.Name = "lblTokubetsu"
        Me.lblTokubetsu.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblTokubetsu.Text = "lblTokubetsu"
        Me.lblTokubetsu.Top = 3.36!
        Me.lblTokubetsu.Width = 1.1!
        '
        'lblHontaiYobiMoney
        '
        Me.lblHontaiYobiMoney.Border.BottomColor = System.Drawing.Color.Black
        Me.lblHontaiYobiMoney.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHontaiYobiMoney.Border.LeftColor = System.Drawing.Color.Black
        Me.lblHontaiYobiMoney.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHontaiYobiMoney.Border.RightColor = System.Drawing.Color.Black
        Me.lblHontaiYobiMoney.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHontaiYobiMoney.Border.TopColor = System.Drawing.Color.Black
        Me.lblHontaiYobiMoney.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHontaiYobiMoney.Height = 0.16!
        Me.lblHontaiYobiMoney.HyperLink = Nothing
        Me.lblHontaiYobiMoney.Left = 1.5!
        Me.lblHontaiYobiMoney.Name = "lblHontaiYobiMoney"
        Me.lblHontaiYobiMoney.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblHontaiYobiMoney.Text = "lblHontaiYobiMoney"
        Me.lblHontaiYobiMoney.Top = 3.526666!
        Me.lblHontaiYobiMoney.Width = 1.1!
        '
        'lblHontaiTotal
        '
        Me.lblHontaiTotal.Border.BottomColor = System.Drawing.Color.Black
        Me.lblHontaiTotal.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHontaiTotal.Border.LeftColor = System.Drawing.Color.Black
        Me.lblHontaiTotal.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHontaiTotal.Border.RightColor = System.Drawing.Color.Black
        Me.lblHontaiTotal.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHontaiTotal.Border.TopColor = System.Drawing.Color.Black
        Me.lblHontaiTotal.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHontaiTotal.Height = 0.16!
        Me.lblHontaiTotal.HyperLink = Nothing
        Me.lblHontaiTotal.Left = 1.5!
        Me.lblHontaiTotal.Name = "lblHontaiTotal"
        Me.lblHontaiTotal.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblHontaiTotal.Text = "lblHontaiTotal"
        Me.lblHontaiTotal.Top = 3.693333!
        Me.lblHontaiTotal.Width = 1.1!
        '
        'lblKensaTorokuHiyou
        '
        Me.lblKensaTorokuHiyou.Border.BottomColor = System.Drawing.Color.Black
        Me.lblKensaTorokuHiyou.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKensaTorokuHiyou.Border.LeftColor = System.Drawing.Color.Black
        Me.lblKensaTorokuHiyou.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKensaTorokuHiyou.Border.RightColor = System.Drawing.Color.Black
        Me.lblKensaTorokuHiyou.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKensaTorokuHiyou.Border.TopColor = System.Drawing.Color.Black
        Me.lblKensaTorokuHiyou.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKensaTorokuHiyou.Height = 0.16!
        Me.lblKensaTorokuHiyou.HyperLink = Nothing
        Me.lblKensaTorokuHiyou.Left = 1.5!
        Me.lblKensaTorokuHiyou.Name = "lblKensaTorokuHiyou"
        Me.lblKensaTorokuHiyou.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblKensaTorokuHiyou.Text = "lblKensaTorokuHiyou"
        Me.lblKensaTorokuHiyou.Top = 3.86!
        Me.lblKensaTorokuHiyou.Width = 1.1!
        '
        'lblShakoShomei
        '
        Me.lblShakoShomei.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShakoShomei.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShakoShomei.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShakoShomei.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShakoShomei.Border.RightColor = System.Drawing.Color.Black
        Me.lblShakoShomei.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShakoShomei.Border.TopColor = System.Drawing.Color.Black
        Me.lblShakoShomei.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShakoShomei.Height = 0.16!
        Me.lblShakoShomei.HyperLink = Nothing
        Me.lblShakoShomei.Left = 1.5!
        Me.lblShakoShomei.Name = "lblShakoShomei"
        Me.lblShakoShomei.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblShakoShomei.Text = "lblShakoShomei"
        Me.lblShakoShomei.Top = 4.026667!
        Me.lblShakoShomei.Width = 1.1!
        '
        'lblNoshahiyou
        '
        Me.lblNoshahiyou.Border.BottomColor = System.Drawing.Color.Black
        Me.lblNoshahiyou.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNoshahiyou.Border.LeftColor = System.Drawing.Color.Black
        Me.lblNoshahiyou.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNoshahiyou.Border.RightColor = System.Drawing.Color.Black
        Me.lblNoshahiyou.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNoshahiyou.Border.TopColor = System.Drawing.Color.Black
        Me.lblNoshahiyou.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNoshahiyou.Height = 0.16!
        Me.lblNoshahiyou.HyperLink = Nothing
        Me.lblNoshahiyou.Left = 1.5!
        Me.lblNoshahiyou.Name = "lblNoshahiyou"
        Me.lblNoshahiyou.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblNoshahiyou.Text = "lblNoshahiyou"
        Me.lblNoshahiyou.Top = 4.193333!
        Me.lblNoshahiyou.Width = 1.1!
        '
        'lblShitadoritetuduki
        '
        Me.lblShitadoritetuduki.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShitadoritetuduki.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoritetuduki.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShitadoritetuduki.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoritetuduki.Border.RightColor = System.Drawing.Color.Black
        Me.lblShitadoritetuduki.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoritetuduki.Border.TopColor = System.Drawing.Color.Black
        Me.lblShitadoritetuduki.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoritetuduki.Height = 0.16!
        Me.lblShitadoritetuduki.HyperLink = Nothing
        Me.lblShitadoritetuduki.Left = 1.5!
        Me.lblShitadoritetuduki.Name = "lblShitadoritetuduki"
        Me.lblShitadoritetuduki.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblShitadoritetuduki.Text = "lblShitadoritetuduki"
        Me.lblShitadoritetuduki.Top = 4.36!
        Me.lblShitadoritetuduki.Width = 1.1!
        '
        'lblShitadorisateiryou
        '
        Me.lblShitadorisateiryou.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShitadorisateiryou.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadorisateiryou.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShitadorisateiryou.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadorisateiryou.Border.RightColor = System.Drawing.Color.Black
        Me.lblShitadorisateiryou.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadorisateiryou.Border.TopColor = System.Drawing.Color.Black
        Me.lblShitadorisateiryou.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadorisateiryou.Height = 0.16!
        Me.lblShitadorisateiryou.HyperLink = Nothing
        Me.lblShitadorisateiryou.Left = 1.5!
        Me.lblShitadorisateiryou.Name = "lblShitadorisateiryou"
        Me.lblShitadorisateiryou.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblShitadorisateiryou.Text = "lblShitadorisateiryou"
        Me.lblShitadorisateiryou.Top = 4.526666!
        Me.lblShitadorisateiryou.Width = 1.1!
        '
        'lblKazeiYobiM1
        '
        Me.lblKazeiYobiM1.Border.BottomColor = System.Drawing.Color.Black
        Me.lblKazeiYobiM1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiYobiM1.Border.LeftColor = System.Drawing.Color.Black
        Me.lblKazeiYobiM1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiYobiM1.Border.RightColor = System.Drawing.Color.Black
        Me.lblKazeiYobiM1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiYobiM1.Border.TopColor = System.Drawing.Color.Black
        Me.lblKazeiYobiM1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiYobiM1.Height = 0.16!
        Me.lblKazeiYobiM1.HyperLink = Nothing
        Me.lblKazeiYobiM1.Left = 1.5!
        Me.lblKazeiYobiM1.Name = "lblKazeiYobiM1"
        Me.lblKazeiYobiM1.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblKazeiYobiM1.Text = "lblKazeiYobiM1"
        Me.lblKazeiYobiM1.Top = 4.693333!
        Me.lblKazeiYobiM1.Width = 1.1!
        '
        'lblKazeiYobiM2
        '
        Me.lblKazeiYobiM2.Border.BottomColor = System.Drawing.Color.Black
        Me.lblKazeiYobiM2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiYobiM2.Border.LeftColor = System.Drawing.Color.Black
        Me.lblKazeiYobiM2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiYobiM2.Border.RightColor = System.Drawing.Color.Black
        Me.lblKazeiYobiM2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiYobiM2.Border.TopColor = System.Drawing.Color.Black
        Me.lblKazeiYobiM2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiYobiM2.Height = 0.16!
        Me.lblKazeiYobiM2.HyperLink = Nothing
        Me.lblKazeiYobiM2.Left = 1.5!
        Me.lblKazeiYobiM2.Name = "lblKazeiYobiM2"
        Me.lblKazeiYobiM2.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblKazeiYobiM2.Text = "lblKazeiYobiM2"
        Me.lblKazeiYobiM2.Top = 4.86!
        Me.lblKazeiYobiM2.Width = 1.1!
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
        Me.lblKazeiYobiN1.Height = 0.16!
        Me.lblKazeiYobiN1.HyperLink = Nothing
        Me.lblKazeiYobiN1.Left = 0.39!
        Me.lblKazeiYobiN1.Name = "lblKazeiYobiN1"
        Me.lblKazeiYobiN1.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblKazeiYobiN1.Text = "lblKazeiYobiN1"
        Me.lblKazeiYobiN1.Top = 4.693333!
        Me.lblKazeiYobiN1.Width = 1.2!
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
        Me.lblKazeiYobiN2.Height = 0.16!
        Me.lblKazeiYobiN2.HyperLink = Nothing
        Me.lblKazeiYobiN2.Left = 0.39!
        Me.lblKazeiYobiN2.Name = "lblKazeiYobiN2"
        Me.lblKazeiYobiN2.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblKazeiYobiN2.Text = "lblKazeiYobiN2"
        Me.lblKazeiYobiN2.Top = 4.86!
        Me.lblKazeiYobiN2.Width = 1.2!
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
        Me.lblKazeiYobiN3.Height = 0.16!
        Me.lblKazeiYobiN3.HyperLink = Nothing
        Me.lblKazeiYobiN3.Left = 0.39!
        Me.lblKazeiYobiN3.Name = "lblKazeiYobiN3"
        Me.lblKazeiYobiN3.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblKazeiYobiN3.Text = "lblKazeiYobiN3"
        Me.lblKazeiYobiN3.Top = 5.026666!
        Me.lblKazeiYobiN3.Width = 1.2!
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
        Me.lblKazeiYobiN4.Height = 0.16!
        Me.lblKazeiYobiN4.HyperLink = Nothing
        Me.lblKazeiYobiN4.Left = 0.39!
        Me.lblKazeiYobiN4.Name = "lblKazeiYobiN4"
        Me.lblKazeiYobiN4.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblKazeiYobiN4.Text = "lblKazeiYobiN4"
        Me.lblKazeiYobiN4.Top = 5.193333!
        Me.lblKazeiYobiN4.Width = 1.2!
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
    End Sub
End Class
