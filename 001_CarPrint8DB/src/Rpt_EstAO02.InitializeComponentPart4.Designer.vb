Partial Public Class Rpt_EstAO02
    Inherits DataDynamics.ActiveReports.ActiveReport3

    'メモ: 以下のプロシージャは Active Report のデザイナーで必要です。
    'Active Report デザイナーを使用して変更できます。
    'コード エディターを使用して変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Rpt_EstAO02))
        Me.lblTokubetsuSu6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuSu6.Height = 0.16!
        Me.lblTokubetsuSu6.HyperLink = Nothing
        Me.lblTokubetsuSu6.Left = 6.37!
        Me.lblTokubetsuSu6.Name = "lblTokubetsuSu6"
        Me.lblTokubetsuSu6.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle;" & _
            " "
        Me.lblTokubetsuSu6.Text = "数量"
        Me.lblTokubetsuSu6.Top = 5.46!
        Me.lblTokubetsuSu6.Width = 0.26!
        '
        'lblTokubetsuSu7
        '
        Me.lblTokubetsuSu7.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTokubetsuSu7.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuSu7.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTokubetsuSu7.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuSu7.Border.RightColor = System.Drawing.Color.Black
        Me.lblTokubetsuSu7.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuSu7.Border.TopColor = System.Drawing.Color.Black
        Me.lblTokubetsuSu7.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuSu7.Height = 0.16!
        Me.lblTokubetsuSu7.HyperLink = Nothing
        Me.lblTokubetsuSu7.Left = 6.37!
        Me.lblTokubetsuSu7.Name = "lblTokubetsuSu7"
        Me.lblTokubetsuSu7.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle;" & _
            " "
        Me.lblTokubetsuSu7.Text = "数量"
        Me.lblTokubetsuSu7.Top = 5.627!
        Me.lblTokubetsuSu7.Width = 0.26!
        '
        'lblTokubetsuSu8
        '
        Me.lblTokubetsuSu8.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTokubetsuSu8.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuSu8.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTokubetsuSu8.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuSu8.Border.RightColor = System.Drawing.Color.Black
        Me.lblTokubetsuSu8.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuSu8.Border.TopColor = System.Drawing.Color.Black
        Me.lblTokubetsuSu8.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuSu8.Height = 0.16!
        Me.lblTokubetsuSu8.HyperLink = Nothing
        Me.lblTokubetsuSu8.Left = 6.37!
        Me.lblTokubetsuSu8.Name = "lblTokubetsuSu8"
        Me.lblTokubetsuSu8.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle;" & _
            " "
        Me.lblTokubetsuSu8.Text = "数量"
        Me.lblTokubetsuSu8.Top = 5.793!
        Me.lblTokubetsuSu8.Width = 0.26!
        '
        'lblTokubetsuSu9
        '
        Me.lblTokubetsuSu9.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTokubetsuSu9.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuSu9.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTokubetsuSu9.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuSu9.Border.RightColor = System.Drawing.Color.Black
        Me.lblTokubetsuSu9.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuSu9.Border.TopColor = System.Drawing.Color.Black
        Me.lblTokubetsuSu9.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuSu9.Height = 0.16!
        Me.lblTokubetsuSu9.HyperLink = Nothing
        Me.lblTokubetsuSu9.Left = 6.37!
        Me.lblTokubetsuSu9.Name = "lblTokubetsuSu9"
        Me.lblTokubetsuSu9.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle;" & _
            " "
        Me.lblTokubetsuSu9.Text = "lblTokubetsuSu9"
        Me.lblTokubetsuSu9.Top = 5.96!
        Me.lblTokubetsuSu9.Width = 0.26!
        '
        'lblTokubetsuKin6
        '
        Me.lblTokubetsuKin6.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTokubetsuKin6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuKin6.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTokubetsuKin6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuKin6.Border.RightColor = System.Drawing.Color.Black
        Me.lblTokubetsuKin6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuKin6.Border.TopColor = System.Drawing.Color.Black
        Me.lblTokubetsuKin6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuKin6.Height = 0.16!
        Me.lblTokubetsuKin6.HyperLink = Nothing
        Me.lblTokubetsuKin6.Left = 6.7!
        Me.lblTokubetsuKin6.Name = "lblTokubetsuKin6"
        Me.lblTokubetsuKin6.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle;" & _
            " "
        Me.lblTokubetsuKin6.Text = "lblFuzokuKin6"
        Me.lblTokubetsuKin6.Top = 5.46!
        Me.lblTokubetsuKin6.Width = 0.8!
        '
        'lblTokubetsuKin7
        '
        Me.lblTokubetsuKin7.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTokubetsuKin7.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuKin7.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTokubetsuKin7.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuKin7.Border.RightColor = System.Drawing.Color.Black
        Me.lblTokubetsuKin7.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuKin7.Border.TopColor = System.Drawing.Color.Black
        Me.lblTokubetsuKin7.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuKin7.Height = 0.16!
        Me.lblTokubetsuKin7.HyperLink = Nothing
        Me.lblTokubetsuKin7.Left = 6.7!
        Me.lblTokubetsuKin7.Name = "lblTokubetsuKin7"
        Me.lblTokubetsuKin7.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle;" & _
            " "
        Me.lblTokubetsuKin7.Text = "lblFuzokuKin7"
        Me.lblTokubetsuKin7.Top = 5.627!
        Me.lblTokubetsuKin7.Width = 0.8!
        '
        'lblTokubetsuKin8
        '
        Me.lblTokubetsuKin8.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTokubetsuKin8.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuKin8.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTokubetsuKin8.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuKin8.Border.RightColor = System.Drawing.Color.Black
        Me.lblTokubetsuKin8.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuKin8.Border.TopColor = System.Drawing.Color.Black
        Me.lblTokubetsuKin8.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuKin8.Height = 0.16!
        Me.lblTokubetsuKin8.HyperLink = Nothing
        Me.lblTokubetsuKin8.Left = 6.7!
        Me.lblTokubetsuKin8.Name = "lblTokubetsuKin8"
        Me.lblTokubetsuKin8.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle;" & _
            " "
        Me.lblTokubetsuKin8.Text = "lblFuzokuKin8"
        Me.lblTokubetsuKin8.Top = 5.793!
        Me.lblTokubetsuKin8.Width = 0.8!
        '
        'lblTokubetsuKin9
        '
        Me.lblTokubetsuKin9.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTokubetsuKin9.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuKin9.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTokubetsuKin9.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuKin9.Border.RightColor = System.Drawing.Color.Black
        Me.lblTokubetsuKin9.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuKin9.Border.TopColor = System.Drawing.Color.Black
        Me.lblTokubetsuKin9.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuKin9.Height = 0.16!
        Me.lblTokubetsuKin9.HyperLink = Nothing
        Me.lblTokubetsuKin9.Left = 6.7!
        Me.lblTokubetsuKin9.Name = "lblTokubetsuKin9"
        Me.lblTokubetsuKin9.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle;" & _
            " "
        Me.lblTokubetsuKin9.Text = "lblFuzokuKin9"
        Me.lblTokubetsuKin9.Top = 5.96!
        Me.lblTokubetsuKin9.Width = 0.8!
        '
        'lblTokubetsuKinTotal
        '
        Me.lblTokubetsuKinTotal.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTokubetsuKinTotal.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuKinTotal.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTokubetsuKinTotal.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuKinTotal.Border.RightColor = System.Drawing.Color.Black
        Me.lblTokubetsuKinTotal.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuKinTotal.Border.TopColor = System.Drawing.Color.Black
        Me.lblTokubetsuKinTotal.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuKinTotal.Height = 0.16!
        Me.lblTokubetsuKinTotal.HyperLink = Nothing
        Me.lblTokubetsuKinTotal.Left = 6.7!
        Me.lblTokubetsuKinTotal.Name = "lblTokubetsuKinTotal"
        Me.lblTokubetsuKinTotal.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle;" & _
            " "
        Me.lblTokubetsuKinTotal.Text = "lblTokubetsuKinTotal"
        Me.lblTokubetsuKinTotal.Top = 6.127!
        Me.lblTokubetsuKinTotal.Width = 0.8!
        '
        'lblJisoshaZei
        '
        Me.lblJisoshaZei.Border.BottomColor = System.Drawing.Color.Black
        Me.lblJisoshaZei.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJisoshaZei.Border.LeftColor = System.Drawing.Color.Black
        Me.lblJisoshaZei.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJisoshaZei.Border.RightColor = System.Drawing.Color.Black
        Me.lblJisoshaZei.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJisoshaZei.Border.TopColor = System.Drawing.Color.Black
        Me.lblJisoshaZei.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJisoshaZei.Height = 0.16!
        Me.lblJisoshaZei.HyperLink = Nothing
        Me.lblJisoshaZei.Left = 1.5!
        Me.lblJisoshaZei.Name = "lblJisoshaZei"
        Me.lblJisoshaZei.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle;" & _
            " "
        Me.lblJisoshaZei.Text = "lblJisoshaZei"
        Me.lblJisoshaZei.Top = 5.627!
        Me.lblJisoshaZei.Width = 1.1!
        '
        'lblJidoshaShutokuZei
        '
        Me.lblJidoshaShutokuZei.Border.BottomColor = System.Drawing.Color.Black
        Me.lblJidoshaShutokuZei.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJidoshaShutokuZei.Border.LeftColor = System.Drawing.Color.Black
        Me.lblJidoshaShutokuZei.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJidoshaShutokuZei.Border.RightColor = System.Drawing.Color.Black
        Me.lblJidoshaShutokuZei.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJidoshaShutokuZei.Border.TopColor = System.Drawing.Color.Black
        Me.lblJidoshaShutokuZei.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJidoshaShutokuZei.Height = 0.16!
        Me.lblJidoshaShutokuZei.HyperLink = Nothing
        Me.lblJidoshaShutokuZei.Left = 1.5!
        Me.lblJidoshaShutokuZei.Name = "lblJidoshaShutokuZei"
        Me.lblJidoshaShutokuZei.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle;" & _
            " "
        Me.lblJidoshaShutokuZei.Text = "lblJidoshaShutokuZei"
        Me.lblJidoshaShutokuZei.Top = 5.793!
        Me.lblJidoshaShutokuZei.Width = 1.1!
        '
        'lblJidoshaJuryoZei
        '
        Me.lblJidoshaJuryoZei.Border.BottomColor = System.Drawing.Color.Black
        Me.lblJidoshaJuryoZei.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJidoshaJuryoZei.Border.LeftColor = System.Drawing.Color.Black
        Me.lblJidoshaJuryoZei.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJidoshaJuryoZei.Border.RightColor = System.Drawing.Color.Black
        Me.lblJidoshaJuryoZei.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJidoshaJuryoZei.Border.TopColor = System.Drawing.Color.Black
        Me.lblJidoshaJuryoZei.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJidoshaJuryoZei.Height = 0.16!
        Me.lblJidoshaJuryoZei.HyperLink = Nothing
        Me.lblJidoshaJuryoZei.Left = 1.5!
        Me.lblJidoshaJuryoZei.Name = "lblJidoshaJuryoZei"
        Me.lblJidoshaJuryoZei.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle;" & _
            " "
        Me.lblJidoshaJuryoZei.Text = "lblJidoshaJuryoZei"
        Me.lblJidoshaJuryoZei.Top = 5.96!
        Me.lblJidoshaJuryoZei.Width = 1.1!
        '
        'lblShitadoriMinouZei
        '
        Me.lblShitadoriMinouZei.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShitadoriMinouZei.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriMinouZei.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShitadoriMinouZei.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriMinouZei.Border.RightColor = System.Drawing.Color.Black
        Me.lblShitadoriMinouZei.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriMinouZei.Border.TopColor = System.Drawing.Color.Black
        Me.lblShitadoriMinouZei.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriMinouZei.Height = 0.16!
        Me.lblShitadoriMinouZei.HyperLink = Nothing
        Me.lblShitadoriMinouZei.Left = 1.5!
        Me.lblShitadoriMinouZei.Name = "lblShitadoriMinouZei"
        Me.lblShitadoriMinouZei.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle;" & _
            " "
        Me.lblShitadoriMinouZei.Text = "lblShitadoriMinouZei"
        Me.lblShitadoriMinouZei.Top = 6.127!
        Me.lblShitadoriMinouZei.Width = 1.1!
        '
        'lblJidoshaZeiMonth
        '
        Me.lblJidoshaZeiMonth.Border.BottomColor = System.Drawing.Color.Black
        Me.lblJidoshaZeiMonth.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJidoshaZeiMonth.Border.LeftColor = System.Drawing.Color.Black
        Me.lblJidoshaZeiMonth.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJidoshaZeiMonth.Border.RightColor = System.Drawing.Color.Black
        Me.lblJidoshaZeiMonth.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJidoshaZeiMonth.Border.TopColor = System.Drawing.Color.Black
        Me.lblJidoshaZeiMonth.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJidoshaZeiMonth.Height = 0.16!
        Me.lblJidoshaZeiMonth.HyperLink = Nothing
        Me.lblJidoshaZeiMonth.Left = 1.0!
        Me.lblJidoshaZeiMonth.Name = "lblJidoshaZeiMonth"
        Me.lblJidoshaZeiMonth.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle;" & _
            " "
        Me.lblJidoshaZeiMonth.Text = "lblJidoshaZeiMonth"
        Me.lblJidoshaZeiMonth.Top = 5.627!
        Me.lblJidoshaZeiMonth.Width = 0.3!
        '
        'lblSharyoHontaiKakaku
        '
        Me.lblSharyoHontaiKakaku.Border.BottomColor = System.Drawing.Color.Black
        Me.lblSharyoHontaiKakaku.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSharyoHontaiKakaku.Border.LeftColor = System.Drawing.Color.Black
        Me.lblSharyoHontaiKakaku.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSharyoHontaiKakaku.Border.RightColor = System.Drawing.Color.Black
        Me.lblSharyoHontaiKakaku.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSharyoHontaiKakaku.Border.TopColor = System.Drawing.Color.Black
        Me.lblSharyoHontaiKakaku.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSharyoHontaiKakaku.Height = 0.16!
        Me.lblSharyoHontaiKakaku.HyperLink = Nothing
        Me.lblSharyoHontaiKakaku.Left = 1.5!
        Me.lblSharyoHontaiKakaku.Name = "lblSharyoHontaiKakaku"
        Me.lblSharyoHontaiKakaku.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle;" & _
            " "
        Me.lblSharyoHontaiKakaku.Text = "lblSharyoHontaiKakaku"
        Me.lblSharyoHontaiKakaku.Top = 2.803!
        Me.lblSharyoHontaiKakaku.Width = 1.1!
        '
        'lblPrintDate
        '
        Me.lblPrintDate.Border.BottomColor = System.Drawing.Color.Black
        Me.lblPrintDate.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblPrintDate.Border.LeftColor = System.Drawing.Color.Black
        Me.lblPrintDate.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblPrintDate.Border.RightColor = System.Drawing.Color.Black
        Me.lblPrintDate.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblPrintDate.Border.TopColor = System.Drawing.Color.Black
        Me.lblPrintDate.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblPrintDate.Height = 0.188!
        Me.lblPrintDate.HyperLink = Nothing
        Me.lblPrintDate.Left = 6.55!
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "text-decoration: underline; text-align: right; font-size: 9pt; font-family: ＭＳ 明朝;" & _
            " "
        Me.lblPrintDate.Text = "平成22年12月12日"
        Me.lblPrintDate.Top = 1.2!
        Me.lblPrintDate.Width = 1.2!
        '
        'lblUserName1
        '
        Me.lblUserName1.Border.BottomColor = System.Drawing.Color.Black
        Me.lblUserName1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblUserName1.Border.LeftColor = System.Drawing.Color.Black
        Me.lblUserName1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblUserName1.Border.RightColor = System.Drawing.Color.Black
        Me.lblUserName1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblUserName1.Border.TopColor = System.Drawing.Color.Black
        Me.lblUserName1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblUserName1.Height = 0.22!
        Me.lblUserName1.HyperLink = Nothing
        Me.lblUserName1.Left = 0.32!
        Me.lblUserName1.Name = "lblUserName1"
        Me.lblUserName1.Style = "font-size: 12pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.lblUserName1.Text = "lblUserName1"
        Me.lblUserName1.Top = 0.16!
        Me.lblUserName1.Width = 3.74!
        '
        'lblUserName2
        '
        Me.lblUserName2.Border.BottomColor = System.Drawing.Color.Black
        Me.lblUserName2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblUserName2.Border.LeftColor = System.Drawing.Color.Black
        Me.lblUserName2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblUserName2.Border.RightColor = System.Drawing.Color.Black
        Me.lblUserName2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblUserName2.Border.TopColor = System.Drawing.Color.Black
        Me.lblUserName2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblUserName2.Height = 0.22!
        Me.lblUserName2.HyperLink = Nothing
        Me.lblUserName2.Left = 0.32!
        Me.lblUserName2.Name = "lblUserName2"
        Me.lblUserName2.Style = "font-size: 11pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.lblUserName2.Text = "lblUserName2"
        Me.lblUserName2.Top = 0.38!
        Me.lblUserName2.Width = 3.74!
        '
        'lblShinChuuKbn
        '
        Me.lblShinChuuKbn.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShinChuuKbn.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShinChuuKbn.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShinChuuKbn.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShinChuuKbn.Border.RightColor = System.Drawing.Color.Black
        Me.lblShinChuuKbn.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShinChuuKbn.Border.TopColor = System.Drawing.Color.Black
        Me.lblShinChuuKbn.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShinChuuKbn.Height = 0.2!
        Me.lblShinChuuKbn.HyperLink = Nothing
        Me.lblShinChuuKbn.Left = 4.1!
        Me.lblShinChuuKbn.Name = "lblShinChuuKbn"
        Me.lblShinChuuKbn.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: mid" & _
            "dle; "
        Me.lblShinChuuKbn.Text = "☆　中古車　☆"
        Me.lblShinChuuKbn.Top = 1.2!
        Me.lblShinChuuKbn.Width = 1.0!
        '
        'lblName
        '
        Me.lblName.Border.BottomColor = System.Drawing.Color.Black
        Me.lblName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblName.Border.LeftColor = System.Drawing.Color.Black
        Me.lblName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblName.Border.RightColor = System.Drawing.Color.Black
        Me.lblName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblName.Border.TopColor = System.Drawing.Color.Black
        Me.lblName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblName.Height = 0.375!
        Me.lblName.HyperLink = Nothing
        Me.lblName.Left = 4.3125!
        Me.lblName.Name = "lblName"
        Me.lblName.Style = "text-align: left; font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle" & _
            "; "
        Me.lblName.Text = "lblName"
        Me.lblName.Top = 0.5625!
        Me.lblName.Visible = False
        Me.lblName.Width = 1.375!
        '
        'lblAdress
        '
        Me.lblAdress.Border.BottomColor = System.Drawing.Color.Black
        Me.lblAdress.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAdress.Border.LeftColor = System.Drawing.Color.Black
        Me.lblAdress.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAdress.Border.RightColor = System.Drawing.Color.Black
        Me.lblAdress.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAdress.Border.TopColor = System.Drawing.Color.Black
        Me.lblAdress.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAdress.Height = 0.23!
        Me.lblAdress.HyperLink = Nothing
        Me.lblAdress.Left = 4.6!
        Me.lblAdress.Name = "lblAdress"
        Me.lblAdress.Style = "text-align: left; font-size: 8pt; font-family: ＭＳ 明朝; vertical-align: top; "
        Me.lblAdress.Text = "lblAdress"
        Me.lblAdress.Top = 0.16!
        Me.lblAdress.Width = 2.0!
        '
        'lblTel
        '
        Me.lblTel.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTel.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTel.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTel.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTel.Border.RightColor = System.Drawing.Color.Black
        Me.lblTel.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTel.Border.TopColor = System.Drawing.Color.Black
        Me.lblTel.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTel.Height = 0.23!
        Me.lblTel.HyperLink = Nothing
        Me.lblTel.Left = 6.84!
        Me.lblTel.Name = "lblTel"
        Me.lblTel.Style = "text-align: left; font-size: 8pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblTel.Text = "lblTel"
        Me.lblTel.Top = 0.16!
        Me.lblTel.Width = 0.93!
        '
        'lblKiboNokiDay1
        '
        Me.lblKiboNokiDay1.Border.BottomColor = System.Drawing.Color.Black
        Me.lblKiboNokiDay1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKiboNokiDay1.Border.LeftColor = System.Drawing.Color.Black
        Me.lblKiboNokiDay1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKiboNokiDay1.Border.RightColor = System.Drawing.Color.Black
        Me.lblKiboNokiDay1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKiboNokiDay1.Border.TopColor = System.Drawing.Color.Black
        Me.lblKiboNokiDay1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKiboNokiDay1.Height = 0.16!
        Me.lblKiboNokiDay1.HyperLink = Nothing
        Me.lblKiboNokiDay1.Left = 0.74!
        Me.lblKiboNokiDay1.Name = "lblKiboNokiDay1"
        Me.lblKiboNokiDay1.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle;" & _
            " "
        Me.lblKiboNokiDay1.Text = "lblKiboNokiDay"
        Me.lblKiboNokiDay1.Top = 0.98!
        Me.lblKiboNokiDay1.Width = 0.45!
        '
        'lblTaxKbn
        '
        Me.lblTaxKbn.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTaxKbn.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTaxKbn.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTaxKbn.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTaxKbn.Border.RightColor = System.Drawing.Color.Black
        Me.lblTaxKbn.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTaxKbn.Border.TopColor = System.Drawing.Color.Black
        Me.lblTaxKbn.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTaxKbn.Height = 0.16!
        Me.lblTaxKbn.HyperLink = Nothing
        Me.lblTaxKbn.Left = 2.6!
        Me.lblTaxKbn.Name = "lblTaxKbn"
        Me.lblTaxKbn.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle;" & _
            " "
        Me.lblTaxKbn.Text = "lblTaxKbn"
        Me.lblTaxKbn.Top = 1.14!
        Me.lblTaxKbn.Width = 0.9!
        '
        'lblOrderNo
        '
        Me.lblOrderNo.Border.BottomColor = System.Drawing.Color.Black
        Me.lblOrderNo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblOrderNo.Border.LeftColor = System.Drawing.Color.Black
        Me.lblOrderNo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblOrderNo.Border.RightColor = System.Drawing.Color.Black
        Me.lblOrderNo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblOrderNo.Border.TopColor = System.Drawing.Color.Black
        Me.lblOrderNo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblOrderNo.Height = 0.16!
        Me.lblOrderNo.HyperLink = Nothing
        Me.lblOrderNo.Left = 2.6!
        Me.lblOrderNo.Name = "lblOrderNo"
        Me.lblOrderNo.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblOrderNo.Text = "lblOrderNo"
        Me.lblOrderNo.Top = 0.98!
        Me.lblOrderNo.Width = 0.9!
        '
        'lblUserAdress1
        '
        Me.lblUserAdress1.Border.BottomColor = System.Drawing.Color.Black
        Me.lblUserAdress1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblUserAdress1.Border.LeftColor = System.Drawing.Color.Black
        Me.lblUserAdress1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblUserAdress1.Border.RightColor = System.Drawing.Color.Black
        Me.lblUserAdress1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblUserAdress1.Border.TopColor = System.Drawing.Color.Black
        Me.lblUserAdress1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblUserAdress1.Height = 0.25!
        Me.lblUserAdress1.HyperLink = Nothing
        Me.lblUserAdress1.Left = 0.32!
        Me.lblUserAdress1.Name = "lblUserAdress1"
        Me.lblUserAdress1.Style = "font-size: 8pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.lblUserAdress1.Text = resources.GetString("lblUserAdress1.Text")
        Me.lblUserAdress1.Top = 0.6!
        Me.lblUserAdress1.Width = 3.74!
        '
        'lblUserTelFax
        '
        Me.lblUserTelFax.Border.BottomColor = System.Drawing.Color.Black
        Me.lblUserTelFax.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblUserTelFax.Border.LeftColor = System.Drawing.Color.Black
        Me.lblUserTelFax.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblUserTelFax.Border.RightColor = System.Drawing.Color.Black
        Me.lblUserTelFax.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblUserTelFax.Border.TopColor = System.Drawing.Color.Black
        Me.lblUserTelFax.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblUserTelFax.Height = 0.15!
        Me.lblUserTelFax.HyperLink = Nothing
        Me.lblUserTelFax.Left = 0.32!
        Me.lblUserTelFax.Name = "lblUserTelFax"
        Me.lblUserTelFax.Style = "font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.lblUserTelFax.Text = "lblUserTelFax"
        Me.lblUserTelFax.Top = 0.85!
        Me.lblUserTelFax.Width = 3.74!
        '
        'lblCarName
        '
        Me.lblCarName.Border.BottomColor = System.Drawing.Color.Black
        Me.lblCarName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCarName.Border.LeftColor = System.Drawing.Color.Black
        Me.lblCarName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCarName.Border.RightColor = System.Drawing.Color.Black
        Me.lblCarName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCarName.Border.TopColor = System.Drawing.Color.Black
        Me.lblCarName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCarName.Height = 0.16!
        Me.lblCarName.HyperLink = Nothing
        Me.lblCarName.Left = 0.62!
        Me.lblCarName.Name = "lblCarName"
        Me.lblCarName.Style = "text-align: left; font-size: 11pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblCarName.Text = "lblCarName"
        Me.lblCarName.Top = 1.99!
        Me.lblCarName.Width = 4.3!
        '
        'lblKatashiki
        '
        Me.lblKatashiki.Border.BottomColor = System.Drawing.Color.Black
        Me.lblKatashiki.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKatashiki.Border.LeftColor = System.Drawing.Color.Black
        Me.lblKatashiki.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKatashiki.Border.RightColor = System.Drawing.Color.Black
        Me.lblKatashiki.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKatashiki.Border.TopColor = System.Drawing.Color.Black
        Me.lblKatashiki.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKatashiki.Height = 0.16!
        Me.lblKatashiki.HyperLink = Nothing
        Me.lblKatashiki.Left = 0.62!
        Me.lblKatashiki.Name = "lblKatashiki"
        Me.lblKatashiki.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle;" & _
            " "
        Me.lblKatashiki.Text = "lblKatashiki"
        Me.lblKatashiki.Top = 2.15!
        Me.lblKatashiki.Width = 1.3!
        '
        'lblDoor
        '
        Me.lblDoor.Border.BottomColor = System.Drawing.Color.Black
        Me.lblDoor.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDoor.Border.LeftColor = System.Drawing.Color.Black
        Me.lblDoor.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDoor.Border.RightColor = System.Drawing.Color.Black
        Me.lblDoor.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDoor.Border.TopColor = System.Drawing.Color.Black
        Me.lblDoor.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDoor.Height = 0.16!
        Me.lblDoor.HyperLink = Nothing
        Me.lblDoor.Left = 3.02!
        Me.lblDoor.Name = "lblDoor"
        Me.lblDoor.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblDoor.Text = "lblDoor"
        Me.lblDoor.Top = 2.15!
        Me.lblDoor.Width = 0.3!
        '
        'lblHensokuki
        '
        Me.lblHensokuki.Border.BottomColor = System.Drawing.Color.Black
        Me.lblHensokuki.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHensokuki.Border.LeftColor = System.Drawing.Color.Black
        Me.lblHensokuki.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHensokuki.Border.RightColor = System.Drawing.Color.Black
        Me.lblHensokuki.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHensokuki.Border.TopColor = System.Drawing.Color.Black
        Me.lblHensokuki.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHensokuki.Height = 0.16!
        Me.lblHensokuki.HyperLink = Nothing
        Me.lblHensokuki.Left = 4.5!
        Me.lblHensokuki.Name = "lblHensokuki"
        Me.lblHensokuki.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle;" & _
            " "
        Me.lblHensokuki.Text = "lblHensokuki"
        Me.lblHensokuki.Top = 2.15!
        Me.lblHensokuki.Width = 0.98!
        '
        'lblGrade
        '
        Me.lblGrade.Border.BottomColor = System.Drawing.Color.Black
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
        Me.lblGrade.Top = 1.99!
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
        Me.lblTorokuNo.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle;" & _
            " "
        Me.lblTorokuNo.Text = "lblTorokuhi"
        Me.lblTorokuNo.Top = 2.32!
        Me.lblTorokuNo.Width = 1.8!
        '
        'lblShakenbi1
        '
        Me.lblShakenbi1.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShakenbi1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShakenbi1.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShakenbi1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShakenbi1.Border.RightColor = System.Drawing.Color.Black
        Me.lblShakenbi1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShakenbi1.Border.TopColor = System.Drawing.Color.Black
        Me.lblShakenbi1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShakenbi1.Height = 0.16!
        Me.lblShakenbi1.HyperLink = Nothing
        Me.lblShakenbi1.Left = 3.41!
        Me.lblShakenbi1.Name = "lblShakenbi1"
        Me.lblShakenbi1.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle;" & _
            " "
        Me.lblShakenbi1.Text = "lblShakenbi"
        Me.lblShakenbi1.Top = 2.32!
        Me.lblShakenbi1.Width = 0.45!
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
        Me.lblNenshiki.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblNenshiki.Text = "lblNenshiki"
        Me.lblNenshiki.Top = 2.49!
        Me.lblNenshiki.Width = 1.8!
        '
        'lblHaikiryo
        '
        Me.lblHaikiryo.Border.BottomColor = System.Drawing.Color.Black
    End Sub
End Class
