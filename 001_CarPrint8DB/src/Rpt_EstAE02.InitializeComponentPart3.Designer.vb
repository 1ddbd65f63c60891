Partial Public Class Rpt_EstAE02
    Inherits DataDynamics.ActiveReports.ActiveReport3

    'メモ: 以下のプロシージャは Active Reports デザイナで必要です。
    'Active Reports デザイナを使用して変更できます。
    'コード エディタを使用しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'lblShiyousha
        '
        Me.lblShiyousha.Text = "1234567890123456789012374567890"
        Me.lblShiyousha.Top = 7.336666!
        Me.lblShiyousha.Width = 1.34!
        '
        'lblKappuShokai
        '
        Me.lblKappuShokai.Border.BottomColor = System.Drawing.Color.Black
        Me.lblKappuShokai.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuShokai.Border.LeftColor = System.Drawing.Color.Black
        Me.lblKappuShokai.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuShokai.Border.RightColor = System.Drawing.Color.Black
        Me.lblKappuShokai.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuShokai.Border.TopColor = System.Drawing.Color.Black
        Me.lblKappuShokai.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuShokai.Height = 0.16!
        Me.lblKappuShokai.HyperLink = Nothing
        Me.lblKappuShokai.Left = 4.42!
        Me.lblKappuShokai.Name = "lblKappuShokai"
        Me.lblKappuShokai.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblKappuShokai.Text = "lblKappuShokai"
        Me.lblKappuShokai.Top = 7.67!
        Me.lblKappuShokai.Width = 1.04!
        '
        'lblNiniSharyoMenseki
        '
        Me.lblNiniSharyoMenseki.Border.BottomColor = System.Drawing.Color.Black
        Me.lblNiniSharyoMenseki.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniSharyoMenseki.Border.LeftColor = System.Drawing.Color.Black
        Me.lblNiniSharyoMenseki.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniSharyoMenseki.Border.RightColor = System.Drawing.Color.Black
        Me.lblNiniSharyoMenseki.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniSharyoMenseki.Border.TopColor = System.Drawing.Color.Black
        Me.lblNiniSharyoMenseki.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniSharyoMenseki.Height = 0.16!
        Me.lblNiniSharyoMenseki.HyperLink = Nothing
        Me.lblNiniSharyoMenseki.Left = 4.38!
        Me.lblNiniSharyoMenseki.Name = "lblNiniSharyoMenseki"
        Me.lblNiniSharyoMenseki.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblNiniSharyoMenseki.Text = "lblNiniSharyoMenseki"
        Me.lblNiniSharyoMenseki.Top = 8.67!
        Me.lblNiniSharyoMenseki.Width = 1.1!
        '
        'lblNiniTaijinKbn
        '
        Me.lblNiniTaijinKbn.Border.BottomColor = System.Drawing.Color.Black
        Me.lblNiniTaijinKbn.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniTaijinKbn.Border.LeftColor = System.Drawing.Color.Black
        Me.lblNiniTaijinKbn.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniTaijinKbn.Border.RightColor = System.Drawing.Color.Black
        Me.lblNiniTaijinKbn.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniTaijinKbn.Border.TopColor = System.Drawing.Color.Black
        Me.lblNiniTaijinKbn.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniTaijinKbn.Height = 0.32!
        Me.lblNiniTaijinKbn.HyperLink = Nothing
        Me.lblNiniTaijinKbn.Left = 4.38!
        Me.lblNiniTaijinKbn.Name = "lblNiniTaijinKbn"
        Me.lblNiniTaijinKbn.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: top; "
        Me.lblNiniTaijinKbn.Text = "lblNiniTaijinKbn"
        Me.lblNiniTaijinKbn.Top = 8.836666!
        Me.lblNiniTaijinKbn.Width = 1.3!
        '
        'lblNiniTaibutuKbn
        '
        Me.lblNiniTaibutuKbn.Border.BottomColor = System.Drawing.Color.Black
        Me.lblNiniTaibutuKbn.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniTaibutuKbn.Border.LeftColor = System.Drawing.Color.Black
        Me.lblNiniTaibutuKbn.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniTaibutuKbn.Border.RightColor = System.Drawing.Color.Black
        Me.lblNiniTaibutuKbn.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniTaibutuKbn.Border.TopColor = System.Drawing.Color.Black
        Me.lblNiniTaibutuKbn.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniTaibutuKbn.Height = 0.16!
        Me.lblNiniTaibutuKbn.HyperLink = Nothing
        Me.lblNiniTaibutuKbn.Left = 4.375!
        Me.lblNiniTaibutuKbn.Name = "lblNiniTaibutuKbn"
        Me.lblNiniTaibutuKbn.Style = "color: Red; text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align" & _
            ": middle; "
        Me.lblNiniTaibutuKbn.Text = "lblNiniTaibutuKbn"
        Me.lblNiniTaibutuKbn.Top = 9.50333!
        Me.lblNiniTaibutuKbn.Visible = False
        Me.lblNiniTaibutuKbn.Width = 1.2!
        '
        'lblNiniTojoshaKbn
        '
        Me.lblNiniTojoshaKbn.Border.BottomColor = System.Drawing.Color.Black
        Me.lblNiniTojoshaKbn.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniTojoshaKbn.Border.LeftColor = System.Drawing.Color.Black
        Me.lblNiniTojoshaKbn.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniTojoshaKbn.Border.RightColor = System.Drawing.Color.Black
        Me.lblNiniTojoshaKbn.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniTojoshaKbn.Border.TopColor = System.Drawing.Color.Black
        Me.lblNiniTojoshaKbn.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniTojoshaKbn.Height = 0.16!
        Me.lblNiniTojoshaKbn.HyperLink = Nothing
        Me.lblNiniTojoshaKbn.Left = 4.38!
        Me.lblNiniTojoshaKbn.Name = "lblNiniTojoshaKbn"
        Me.lblNiniTojoshaKbn.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblNiniTojoshaKbn.Text = "lblNiniTojoshaKbn"
        Me.lblNiniTojoshaKbn.Top = 9.17!
        Me.lblNiniTojoshaKbn.Width = 1.1!
        '
        'lblNiniSharyoShurui
        '
        Me.lblNiniSharyoShurui.Border.BottomColor = System.Drawing.Color.Black
        Me.lblNiniSharyoShurui.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniSharyoShurui.Border.LeftColor = System.Drawing.Color.Black
        Me.lblNiniSharyoShurui.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniSharyoShurui.Border.RightColor = System.Drawing.Color.Black
        Me.lblNiniSharyoShurui.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniSharyoShurui.Border.TopColor = System.Drawing.Color.Black
        Me.lblNiniSharyoShurui.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniSharyoShurui.Height = 0.16!
        Me.lblNiniSharyoShurui.HyperLink = Nothing
        Me.lblNiniSharyoShurui.Left = 5.94!
        Me.lblNiniSharyoShurui.Name = "lblNiniSharyoShurui"
        Me.lblNiniSharyoShurui.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblNiniSharyoShurui.Text = "lblNiniSharyoShurui"
        Me.lblNiniSharyoShurui.Top = 8.67!
        Me.lblNiniSharyoShurui.Width = 0.55!
        '
        'lblNiniSharyoMoney
        '
        Me.lblNiniSharyoMoney.Border.BottomColor = System.Drawing.Color.Black
        Me.lblNiniSharyoMoney.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniSharyoMoney.Border.LeftColor = System.Drawing.Color.Black
        Me.lblNiniSharyoMoney.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniSharyoMoney.Border.RightColor = System.Drawing.Color.Black
        Me.lblNiniSharyoMoney.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniSharyoMoney.Border.TopColor = System.Drawing.Color.Black
        Me.lblNiniSharyoMoney.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniSharyoMoney.Height = 0.16!
        Me.lblNiniSharyoMoney.HyperLink = Nothing
        Me.lblNiniSharyoMoney.Left = 6.85!
        Me.lblNiniSharyoMoney.Name = "lblNiniSharyoMoney"
        Me.lblNiniSharyoMoney.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblNiniSharyoMoney.Text = "lblNiniSharyoMoney"
        Me.lblNiniSharyoMoney.Top = 8.67!
        Me.lblNiniSharyoMoney.Width = 0.85!
        '
        'lblKappuNikaime
        '
        Me.lblKappuNikaime.Border.BottomColor = System.Drawing.Color.Black
        Me.lblKappuNikaime.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuNikaime.Border.LeftColor = System.Drawing.Color.Black
        Me.lblKappuNikaime.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuNikaime.Border.RightColor = System.Drawing.Color.Black
        Me.lblKappuNikaime.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuNikaime.Border.TopColor = System.Drawing.Color.Black
        Me.lblKappuNikaime.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuNikaime.Height = 0.16!
        Me.lblKappuNikaime.HyperLink = Nothing
        Me.lblKappuNikaime.Left = 4.42!
        Me.lblKappuNikaime.Name = "lblKappuNikaime"
        Me.lblKappuNikaime.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblKappuNikaime.Text = "lblKappuNikaime"
        Me.lblKappuNikaime.Top = 7.83666!
        Me.lblKappuNikaime.Width = 1.04!
        '
        'lblNiniTaijinShurui
        '
        Me.lblNiniTaijinShurui.Border.BottomColor = System.Drawing.Color.Black
        Me.lblNiniTaijinShurui.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniTaijinShurui.Border.LeftColor = System.Drawing.Color.Black
        Me.lblNiniTaijinShurui.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniTaijinShurui.Border.RightColor = System.Drawing.Color.Black
        Me.lblNiniTaijinShurui.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniTaijinShurui.Border.TopColor = System.Drawing.Color.Black
        Me.lblNiniTaijinShurui.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniTaijinShurui.Height = 0.16!
        Me.lblNiniTaijinShurui.HyperLink = Nothing
        Me.lblNiniTaijinShurui.Left = 5.94!
        Me.lblNiniTaijinShurui.Name = "lblNiniTaijinShurui"
        Me.lblNiniTaijinShurui.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblNiniTaijinShurui.Text = "lblNiniTaijinShurui"
        Me.lblNiniTaijinShurui.Top = 8.83666!
        Me.lblNiniTaijinShurui.Width = 0.55!
        '
        'lblNiniTaijinMoney
        '
        Me.lblNiniTaijinMoney.Border.BottomColor = System.Drawing.Color.Black
        Me.lblNiniTaijinMoney.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniTaijinMoney.Border.LeftColor = System.Drawing.Color.Black
        Me.lblNiniTaijinMoney.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniTaijinMoney.Border.RightColor = System.Drawing.Color.Black
        Me.lblNiniTaijinMoney.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniTaijinMoney.Border.TopColor = System.Drawing.Color.Black
        Me.lblNiniTaijinMoney.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniTaijinMoney.Height = 0.16!
        Me.lblNiniTaijinMoney.HyperLink = Nothing
        Me.lblNiniTaijinMoney.Left = 6.85!
        Me.lblNiniTaijinMoney.Name = "lblNiniTaijinMoney"
        Me.lblNiniTaijinMoney.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblNiniTaijinMoney.Text = "lblNiniTaijinMoney"
        Me.lblNiniTaijinMoney.Top = 8.836666!
        Me.lblNiniTaijinMoney.Width = 0.85!
        '
        'lblNiniTaibutuShurui
        '
        Me.lblNiniTaibutuShurui.Border.BottomColor = System.Drawing.Color.Black
        Me.lblNiniTaibutuShurui.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniTaibutuShurui.Border.LeftColor = System.Drawing.Color.Black
        Me.lblNiniTaibutuShurui.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniTaibutuShurui.Border.RightColor = System.Drawing.Color.Black
        Me.lblNiniTaibutuShurui.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniTaibutuShurui.Border.TopColor = System.Drawing.Color.Black
        Me.lblNiniTaibutuShurui.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniTaibutuShurui.Height = 0.16!
        Me.lblNiniTaibutuShurui.HyperLink = Nothing
        Me.lblNiniTaibutuShurui.Left = 5.94!
        Me.lblNiniTaibutuShurui.Name = "lblNiniTaibutuShurui"
        Me.lblNiniTaibutuShurui.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblNiniTaibutuShurui.Text = "lblNiniTaibutuShurui"
        Me.lblNiniTaibutuShurui.Top = 9!
        Me.lblNiniTaibutuShurui.Width = 0.55!
        '
        'lblNiniTaibutuMoney
        '
        Me.lblNiniTaibutuMoney.Border.BottomColor = System.Drawing.Color.Black
        Me.lblNiniTaibutuMoney.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniTaibutuMoney.Border.LeftColor = System.Drawing.Color.Black
        Me.lblNiniTaibutuMoney.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniTaibutuMoney.Border.RightColor = System.Drawing.Color.Black
        Me.lblNiniTaibutuMoney.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniTaibutuMoney.Border.TopColor = System.Drawing.Color.Black
        Me.lblNiniTaibutuMoney.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniTaibutuMoney.Height = 0.16!
        Me.lblNiniTaibutuMoney.HyperLink = Nothing
        Me.lblNiniTaibutuMoney.Left = 6.85!
        Me.lblNiniTaibutuMoney.Name = "lblNiniTaibutuMoney"
        Me.lblNiniTaibutuMoney.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblNiniTaibutuMoney.Text = "lblNiniTaibutuMoney"
        Me.lblNiniTaibutuMoney.Top = 9.00333!
        Me.lblNiniTaibutuMoney.Width = 0.85!
        '
        'lblNiniTojoshaShurui
        '
        Me.lblNiniTojoshaShurui.Border.BottomColor = System.Drawing.Color.Black
        Me.lblNiniTojoshaShurui.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniTojoshaShurui.Border.LeftColor = System.Drawing.Color.Black
        Me.lblNiniTojoshaShurui.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniTojoshaShurui.Border.RightColor = System.Drawing.Color.Black
        Me.lblNiniTojoshaShurui.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniTojoshaShurui.Border.TopColor = System.Drawing.Color.Black
        Me.lblNiniTojoshaShurui.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniTojoshaShurui.Height = 0.16!
        Me.lblNiniTojoshaShurui.HyperLink = Nothing
        Me.lblNiniTojoshaShurui.Left = 5.94!
        Me.lblNiniTojoshaShurui.Name = "lblNiniTojoshaShurui"
        Me.lblNiniTojoshaShurui.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblNiniTojoshaShurui.Text = "lblNiniTaibutuShurui"
        Me.lblNiniTojoshaShurui.Top = 9.17!
        Me.lblNiniTojoshaShurui.Width = 0.55!
        '
        'lblNiniTojoshaMoney
        '
        Me.lblNiniTojoshaMoney.Border.BottomColor = System.Drawing.Color.Black
        Me.lblNiniTojoshaMoney.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniTojoshaMoney.Border.LeftColor = System.Drawing.Color.Black
        Me.lblNiniTojoshaMoney.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniTojoshaMoney.Border.RightColor = System.Drawing.Color.Black
        Me.lblNiniTojoshaMoney.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniTojoshaMoney.Border.TopColor = System.Drawing.Color.Black
        Me.lblNiniTojoshaMoney.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniTojoshaMoney.Height = 0.16!
        Me.lblNiniTojoshaMoney.HyperLink = Nothing
        Me.lblNiniTojoshaMoney.Left = 6.85!
        Me.lblNiniTojoshaMoney.Name = "lblNiniTojoshaMoney"
        Me.lblNiniTojoshaMoney.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblNiniTojoshaMoney.Text = "lblNiniTojoshaMoney"
        Me.lblNiniTojoshaMoney.Top = 9.17!
        Me.lblNiniTojoshaMoney.Width = 0.85!
        '
        'lblNiniShurui
        '
        Me.lblNiniShurui.Border.BottomColor = System.Drawing.Color.Black
        Me.lblNiniShurui.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniShurui.Border.LeftColor = System.Drawing.Color.Black
        Me.lblNiniShurui.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniShurui.Border.RightColor = System.Drawing.Color.Black
        Me.lblNiniShurui.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniShurui.Border.TopColor = System.Drawing.Color.Black
        Me.lblNiniShurui.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniShurui.Height = 0.16!
        Me.lblNiniShurui.HyperLink = Nothing
        Me.lblNiniShurui.Left = 4.8!
        Me.lblNiniShurui.Name = "lblNiniShurui"
        Me.lblNiniShurui.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblNiniShurui.Text = "lblNiniShurui"
        Me.lblNiniShurui.Top = 9.33666!
        Me.lblNiniShurui.Width = 1.1!
        '
        'lblNiniTotalMoney
        '
        Me.lblNiniTotalMoney.Border.BottomColor = System.Drawing.Color.Black
        Me.lblNiniTotalMoney.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniTotalMoney.Border.LeftColor = System.Drawing.Color.Black
        Me.lblNiniTotalMoney.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniTotalMoney.Border.RightColor = System.Drawing.Color.Black
        Me.lblNiniTotalMoney.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniTotalMoney.Border.TopColor = System.Drawing.Color.Black
        Me.lblNiniTotalMoney.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNiniTotalMoney.Height = 0.16!
        Me.lblNiniTotalMoney.HyperLink = Nothing
        Me.lblNiniTotalMoney.Left = 6.85!
        Me.lblNiniTotalMoney.Name = "lblNiniTotalMoney"
        Me.lblNiniTotalMoney.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblNiniTotalMoney.Text = "lblNiniTotalMoney"
        Me.lblNiniTotalMoney.Top = 9.33666!
        Me.lblNiniTotalMoney.Width = 0.85!
        '
        'lblKappuBonusJi
        '
        Me.lblKappuBonusJi.Border.BottomColor = System.Drawing.Color.Black
        Me.lblKappuBonusJi.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuBonusJi.Border.LeftColor = System.Drawing.Color.Black
        Me.lblKappuBonusJi.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuBonusJi.Border.RightColor = System.Drawing.Color.Black
        Me.lblKappuBonusJi.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuBonusJi.Border.TopColor = System.Drawing.Color.Black
        Me.lblKappuBonusJi.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuBonusJi.Height = 0.16!
        Me.lblKappuBonusJi.HyperLink = Nothing
        Me.lblKappuBonusJi.Left = 4.42!
        Me.lblKappuBonusJi.Name = "lblKappuBonusJi"
        Me.lblKappuBonusJi.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblKappuBonusJi.Text = "lblKappuBonusJi"
        Me.lblKappuBonusJi.Top = 8.00333!
        Me.lblKappuBonusJi.Width = 1.04!
        '
        'lblKappuBank
        '
        Me.lblKappuBank.Border.BottomColor = System.Drawing.Color.Black
        Me.lblKappuBank.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuBank.Border.LeftColor = System.Drawing.Color.Black
        Me.lblKappuBank.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuBank.Border.RightColor = System.Drawing.Color.Black
        Me.lblKappuBank.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuBank.Border.TopColor = System.Drawing.Color.Black
        Me.lblKappuBank.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuBank.Height = 0.16!
        Me.lblKappuBank.HyperLink = Nothing
        Me.lblKappuBank.Left = 4.57!
        Me.lblKappuBank.Name = "lblKappuBank"
        Me.lblKappuBank.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblKappuBank.Text = "lblKappuBank"
        Me.lblKappuBank.Top = 8.17!
        Me.lblKappuBank.Width = 2.98!
        '
        'lblKappuKikan
        '
        Me.lblKappuKikan.Border.BottomColor = System.Drawing.Color.Black
        Me.lblKappuKikan.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuKikan.Border.LeftColor = System.Drawing.Color.Black
        Me.lblKappuKikan.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuKikan.Border.RightColor = System.Drawing.Color.Black
        Me.lblKappuKikan.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuKikan.Border.TopColor = System.Drawing.Color.Black
        Me.lblKappuKikan.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuKikan.Height = 0.16!
        Me.lblKappuKikan.HyperLink = Nothing
        Me.lblKappuKikan.Left = 6.08!
        Me.lblKappuKikan.Name = "lblKappuKikan"
        Me.lblKappuKikan.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblKappuKikan.Text = "lblKappuKikan"
        Me.lblKappuKikan.Top = 7.67!
        Me.lblKappuKikan.Width = 1.58!
        '
        'lblKappuKaisu
        '
        Me.lblKappuKaisu.Border.BottomColor = System.Drawing.Color.Black
        Me.lblKappuKaisu.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuKaisu.Border.LeftColor = System.Drawing.Color.Black
        Me.lblKappuKaisu.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuKaisu.Border.RightColor = System.Drawing.Color.Black
        Me.lblKappuKaisu.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuKaisu.Border.TopColor = System.Drawing.Color.Black
        Me.lblKappuKaisu.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuKaisu.Height = 0.16!
        Me.lblKappuKaisu.HyperLink = Nothing
        Me.lblKappuKaisu.Left = 5.5!
        Me.lblKappuKaisu.Name = "lblKappuKaisu"
        Me.lblKappuKaisu.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblKappuKaisu.Text = "lblKappuKaisu"
        Me.lblKappuKaisu.Top = 7.83666!
        Me.lblKappuKaisu.Width = 0.4!
        '
        'lblKappuKaisuB
        '
        Me.lblKappuKaisuB.Border.BottomColor = System.Drawing.Color.Black
        Me.lblKappuKaisuB.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuKaisuB.Border.LeftColor = System.Drawing.Color.Black
        Me.lblKappuKaisuB.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuKaisuB.Border.RightColor = System.Drawing.Color.Black
        Me.lblKappuKaisuB.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuKaisuB.Border.TopColor = System.Drawing.Color.Black
        Me.lblKappuKaisuB.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuKaisuB.Height = 0.16!
        Me.lblKappuKaisuB.HyperLink = Nothing
        Me.lblKappuKaisuB.Left = 5.5!
        Me.lblKappuKaisuB.Name = "lblKappuKaisuB"
        Me.lblKappuKaisuB.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblKappuKaisuB.Text = "lblKappuKaisuB"
        Me.lblKappuKaisuB.Top = 8.00333!
        Me.lblKappuKaisuB.Width = 0.4!
        '
        'lblKappuPayDay
        '
        Me.lblKappuPayDay.Border.BottomColor = System.Drawing.Color.Black
        Me.lblKappuPayDay.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuPayDay.Border.LeftColor = System.Drawing.Color.Black
        Me.lblKappuPayDay.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuPayDay.Border.RightColor = System.Drawing.Color.Black
        Me.lblKappuPayDay.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuPayDay.Border.TopColor = System.Drawing.Color.Black
        Me.lblKappuPayDay.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuPayDay.Height = 0.16!
        Me.lblKappuPayDay.HyperLink = Nothing
        Me.lblKappuPayDay.Left = 6.6!
        Me.lblKappuPayDay.Name = "lblKappuPayDay"
        Me.lblKappuPayDay.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblKappuPayDay.Text = "99"
        Me.lblKappuPayDay.Top = 7.836666!
        Me.lblKappuPayDay.Width = 0.25!
        '
        'lblKappuTotalKaisu
        '
        Me.lblKappuTotalKaisu.Border.BottomColor = System.Drawing.Color.Black
        Me.lblKappuTotalKaisu.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuTotalKaisu.Border.LeftColor = System.Drawing.Color.Black
        Me.lblKappuTotalKaisu.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuTotalKaisu.Border.RightColor = System.Drawing.Color.Black
        Me.lblKappuTotalKaisu.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuTotalKaisu.Border.TopColor = System.Drawing.Color.Black
        Me.lblKappuTotalKaisu.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuTotalKaisu.Height = 0.16!
        Me.lblKappuTotalKaisu.HyperLink = Nothing
        Me.lblKappuTotalKaisu.Left = 7.4!
        Me.lblKappuTotalKaisu.Name = "lblKappuTotalKaisu"
        Me.lblKappuTotalKaisu.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblKappuTotalKaisu.Text = "99"
        Me.lblKappuTotalKaisu.Top = 7.836667!
        Me.lblKappuTotalKaisu.Width = 0.25!
        '
        'lblKappuBonusMonth
        '
        Me.lblKappuBonusMonth.Border.BottomColor = System.Drawing.Color.Black
        Me.lblKappuBonusMonth.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuBonusMonth.Border.LeftColor = System.Drawing.Color.Black
        Me.lblKappuBonusMonth.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuBonusMonth.Border.RightColor = System.Drawing.Color.Black
        Me.lblKappuBonusMonth.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuBonusMonth.Border.TopColor = System.Drawing.Color.Black
        Me.lblKappuBonusMonth.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuBonusMonth.Height = 0.16!
        Me.lblKappuBonusMonth.HyperLink = Nothing
        Me.lblKappuBonusMonth.Left = 6.35!
        Me.lblKappuBonusMonth.Name = "lblKappuBonusMonth"
        Me.lblKappuBonusMonth.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblKappuBonusMonth.Text = "lblKappuBonusMonth"
        Me.lblKappuBonusMonth.Top = 8.003333!
        Me.lblKappuBonusMonth.Width = 1.2!
        '
        'lblKappuGankinR
        '
        Me.lblKappuGankinR.Border.BottomColor = System.Drawing.Color.Black
        Me.lblKappuGankinR.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuGankinR.Border.LeftColor = System.Drawing.Color.Black
        Me.lblKappuGankinR.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuGankinR.Border.RightColor = System.Drawing.Color.Black
        Me.lblKappuGankinR.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuGankinR.Border.TopColor = System.Drawing.Color.Black
        Me.lblKappuGankinR.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuGankinR.Height = 0.16!
        Me.lblKappuGankinR.HyperLink = Nothing
        Me.lblKappuGankinR.Left = 4.5!
        Me.lblKappuGankinR.Name = "lblKappuGankinR"
        Me.lblKappuGankinR.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblKappuGankinR.Text = "lblKappuGankinR"
        Me.lblKappuGankinR.Top = 8.33666!
        Me.lblKappuGankinR.Width = 1.5!
        '
        'lblKappuTesuryo
        '
        Me.lblKappuTesuryo.Border.BottomColor = System.Drawing.Color.Black
        Me.lblKappuTesuryo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuTesuryo.Border.LeftColor = System.Drawing.Color.Black
        Me.lblKappuTesuryo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuTesuryo.Border.RightColor = System.Drawing.Color.Black
        Me.lblKappuTesuryo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuTesuryo.Border.TopColor = System.Drawing.Color.Black
        Me.lblKappuTesuryo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuTesuryo.Height = 0.16!
        Me.lblKappuTesuryo.HyperLink = Nothing
        Me.lblKappuTesuryo.Left = 6.5!
        Me.lblKappuTesuryo.Name = "lblKappuTesuryo"
        Me.lblKappuTesuryo.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblKappuTesuryo.Text = "lblKappuTesuryo"
        Me.lblKappuTesuryo.Top = 8.336666!
        Me.lblKappuTesuryo.Width = 1.0!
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
        Me.lblKazeiTax.Height = 0.16!
        Me.lblKazeiTax.HyperLink = Nothing
        Me.lblKazeiTax.Left = 1.2!
        Me.lblKazeiTax.Name = "lblKazeiTax"
        Me.lblKazeiTax.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblKazeiTax.Text = "lblKazeiTax"
        Me.lblKazeiTax.Top = 5.35!
        Me.lblKazeiTax.Width = 0.3!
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
        Me.lblShokeihiKazeiMoney.Height = 0.16!
        Me.lblShokeihiKazeiMoney.HyperLink = Nothing
        Me.lblShokeihiKazeiMoney.Left = 1.5!
        Me.lblShokeihiKazeiMoney.Name = "lblShokeihiKazeiMoney"
        Me.lblShokeihiKazeiMoney.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblShokeihiKazeiMoney.Text = "lblShokeihiKazeiMoney"
        Me.lblShokeihiKazeiMoney.Top = 5.35!
        Me.lblShokeihiKazeiMoney.Width = 1.1!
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
        Me.lblShokeihiKazeiTax.Height = 0.16!
        Me.lblShokeihiKazeiTax.HyperLink = Nothing
        Me.lblShokeihiKazeiTax.Left = 2.8!
        Me.lblShokeihiKazeiTax.Name = "lblShokeihiKazeiTax"
        Me.lblShokeihiKazeiTax.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblShokeihiKazeiTax.Text = "lblShokeihiKazeiTax"
        Me.lblShokeihiKazeiTax.Top = 5.35!
        Me.lblShokeihiKazeiTax.Width = 0.8!
        '
        'lblTokubetsuNm6
        '
        Me.lblTokubetsuNm6.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTokubetsuNm6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuNm6.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTokubetsuNm6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuNm6.Border.RightColor = System.Drawing.Color.Black
        Me.lblTokubetsuNm6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuNm6.Border.TopColor = System.Drawing.Color.Black
        Me.lblTokubetsuNm6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuNm6.Height = 0.16!
        Me.lblTokubetsuNm6.HyperLink = Nothing
        Me.lblTokubetsuNm6.Left = 4.06!
        Me.lblTokubetsuNm6.Name = "lblTokubetsuNm6"
        Me.lblTokubetsuNm6.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblTokubetsuNm6.Text = "lblTokubetsuNm6"
        Me.lblTokubetsuNm6.Top = 5.35!
        Me.lblTokubetsuNm6.Width = 2.31!
        '
        'lblTokubetsuNm7
        '
        Me.lblTokubetsuNm7.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTokubetsuNm7.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuNm7.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTokubetsuNm7.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuNm7.Border.RightColor = System.Drawing.Color.Black
        Me.lblTokubetsuNm7.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuNm7.Border.TopColor = System.Drawing.Color.Black
        Me.lblTokubetsuNm7.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuNm7.Height = 0.16!
        Me.lblTokubetsuNm7.HyperLink = Nothing
        Me.lblTokubetsuNm7.Left = 4.06!
        Me.lblTokubetsuNm7.Name = "lblTokubetsuNm7"
        Me.lblTokubetsuNm7.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblTokubetsuNm7.Text = "lblTokubetsuNm7"
        Me.lblTokubetsuNm7.Top = 5.516666!
        Me.lblTokubetsuNm7.Width = 2.31!
        '
        'lblTokubetsuNm8
        '
        Me.lblTokubetsuNm8.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTokubetsuNm8.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuNm8.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTokubetsuNm8.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuNm8.Border.RightColor = System.Drawing.Color.Black
        Me.lblTokubetsuNm8.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuNm8.Border.TopColor = System.Drawing.Color.Black
        Me.lblTokubetsuNm8.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuNm8.Height = 0.16!
        Me.lblTokubetsuNm8.HyperLink = Nothing
        Me.lblTokubetsuNm8.Left = 4.06!
        Me.lblTokubetsuNm8.Name = "lblTokubetsuNm8"
        Me.lblTokubetsuNm8.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblTokubetsuNm8.Text = "lblTokubetsuNm8"
        Me.lblTokubetsuNm8.Top = 5.68333!
        Me.lblTokubetsuNm8.Width = 2.31!
        '
        'lblTokubetsuNm9
        '
        Me.lblTokubetsuNm9.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTokubetsuNm9.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuNm9.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTokubetsuNm9.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuNm9.Border.RightColor = System.Drawing.Color.Black
        Me.lblTokubetsuNm9.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuNm9.Border.TopColor = System.Drawing.Color.Black
        Me.lblTokubetsuNm9.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuNm9.Height = 0.16!
        Me.lblTokubetsuNm9.HyperLink = Nothing
        Me.lblTokubetsuNm9.Left = 4.06!
        Me.lblTokubetsuNm9.Name = "lblTokubetsuNm9"
        Me.lblTokubetsuNm9.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblTokubetsuNm9.Text = "lblTokubetsuNm9"
        Me.lblTokubetsuNm9.Top = 5.85!
        Me.lblTokubetsuNm9.Width = 2.31!
        '
        'lblTokubetsuSu6
        '
        Me.lblTokubetsuSu6.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTokubetsuSu6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuSu6.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTokubetsuSu6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuSu6.Border.RightColor = System.Drawing.Color.Black
    End Sub

End Class
