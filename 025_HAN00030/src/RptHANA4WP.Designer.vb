Partial Public Class RptHANA4WP
    Inherits Global.DataDynamics.ActiveReports.ActiveReport3

    '''<summary>
    '''注意: 以下のプロシージャは Windows フォーム デザイナで必要です。
    '''Windows フォーム デザイナを使用して変更できます。  
    '''コード エディタを使って変更しないでください。
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me.lblShonenToroku.Border.BottomStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShonenToroku.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShonenToroku.Border.LeftStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShonenToroku.Border.RightColor = System.Drawing.Color.Black
        Me.lblShonenToroku.Border.RightStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShonenToroku.Border.TopColor = System.Drawing.Color.Black
        Me.lblShonenToroku.Border.TopStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShonenToroku.Height = 0.2!
        Me.lblShonenToroku.HyperLink = Nothing
        Me.lblShonenToroku.Left = 0.8!
        Me.lblShonenToroku.Name = "lblShonenToroku"
        Me.lblShonenToroku.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middl" & _
            "e; "
        Me.lblShonenToroku.Text = "H14/12"
        Me.lblShonenToroku.Top = 2.45!
        Me.lblShonenToroku.Width = 0.8!
        '
        'Label14
        '
        Me.Label14.Border.BottomColor = System.Drawing.Color.Black
        Me.Label14.Border.BottomStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label14.Border.LeftColor = System.Drawing.Color.Black
        Me.Label14.Border.LeftStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label14.Border.RightColor = System.Drawing.Color.Black
        Me.Label14.Border.RightStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label14.Border.TopColor = System.Drawing.Color.Black
        Me.Label14.Border.TopStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label14.Height = 0.2!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 0.1!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "text-align: center; background-color: Gainsboro; font-size: 8pt; font-family: ＭＳ" & _
            " Ｐゴシック; vertical-align: middle; "
        Me.Label14.Text = "初度登録"
        Me.Label14.Top = 2.45!
        Me.Label14.Width = 0.7!
        '
        'Label15
        '
        Me.Label15.Border.BottomColor = System.Drawing.Color.Black
        Me.Label15.Border.BottomStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label15.Border.LeftColor = System.Drawing.Color.Black
        Me.Label15.Border.LeftStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label15.Border.RightColor = System.Drawing.Color.Black
        Me.Label15.Border.RightStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label15.Border.TopColor = System.Drawing.Color.Black
        Me.Label15.Border.TopStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label15.Height = 0.2!
        Me.Label15.HyperLink = Nothing
        Me.Label15.Left = 0.1!
        Me.Label15.Name = "Label15"
        Me.Label15.Style = "text-align: center; background-color: Gainsboro; font-size: 8pt; font-family: ＭＳ" & _
            " Ｐゴシック; vertical-align: middle; "
        Me.Label15.Text = "車検満了日"
        Me.Label15.Top = 2.65!
        Me.Label15.Width = 0.7!
        '
        'lblDateToroku
        '
        Me.lblDateToroku.Border.BottomColor = System.Drawing.Color.Black
        Me.lblDateToroku.Border.BottomStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDateToroku.Border.LeftColor = System.Drawing.Color.Black
        Me.lblDateToroku.Border.LeftStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDateToroku.Border.RightColor = System.Drawing.Color.Black
        Me.lblDateToroku.Border.RightStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDateToroku.Border.TopColor = System.Drawing.Color.Black
        Me.lblDateToroku.Border.TopStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDateToroku.Height = 0.2!
        Me.lblDateToroku.HyperLink = Nothing
        Me.lblDateToroku.Left = 2.3!
        Me.lblDateToroku.Name = "lblDateToroku"
        Me.lblDateToroku.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middl" & _
            "e; "
        Me.lblDateToroku.Text = "H14/12/20"
        Me.lblDateToroku.Top = 2.45!
        Me.lblDateToroku.Width = 1.2!
        '
        'LineTop
        '
        Me.LineTop.Border.BottomColor = System.Drawing.Color.Black
        Me.LineTop.Border.BottomStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LineTop.Border.LeftColor = System.Drawing.Color.Black
        Me.LineTop.Border.LeftStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LineTop.Border.RightColor = System.Drawing.Color.Black
        Me.LineTop.Border.RightStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LineTop.Border.TopColor = System.Drawing.Color.Black
        Me.LineTop.Border.TopStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LineTop.Height = 0.0!
        Me.LineTop.Left = 0.1!
        Me.LineTop.LineWeight = 1.0!
        Me.LineTop.Name = "LineTop"
        Me.LineTop.Top = 2.25!
        Me.LineTop.Width = 6.8!
        Me.LineTop.X1 = 0.1!
        Me.LineTop.X2 = 6.9!
        Me.LineTop.Y1 = 2.25!
        Me.LineTop.Y2 = 2.25!
        '
        'Line2
        '
        Me.Line2.Border.BottomColor = System.Drawing.Color.Black
        Me.Line2.Border.BottomStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line2.Border.LeftColor = System.Drawing.Color.Black
        Me.Line2.Border.LeftStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line2.Border.RightColor = System.Drawing.Color.Black
        Me.Line2.Border.RightStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line2.Border.TopColor = System.Drawing.Color.Black
        Me.Line2.Border.TopStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.1!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 2.45!
        Me.Line2.Width = 6.8!
        Me.Line2.X1 = 0.1!
        Me.Line2.X2 = 6.9!
        Me.Line2.Y1 = 2.45!
        Me.Line2.Y2 = 2.45!
        '
        'Line3
        '
        Me.Line3.Border.BottomColor = System.Drawing.Color.Black
        Me.Line3.Border.BottomStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line3.Border.LeftColor = System.Drawing.Color.Black
        Me.Line3.Border.LeftStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line3.Border.RightColor = System.Drawing.Color.Black
        Me.Line3.Border.RightStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line3.Border.TopColor = System.Drawing.Color.Black
        Me.Line3.Border.TopStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.1!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 2.65!
        Me.Line3.Width = 6.8!
        Me.Line3.X1 = 0.1!
        Me.Line3.X2 = 6.9!
        Me.Line3.Y1 = 2.65!
        Me.Line3.Y2 = 2.65!
        '
        'Line4
        '
        Me.Line4.Border.BottomColor = System.Drawing.Color.Black
        Me.Line4.Border.BottomStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line4.Border.LeftColor = System.Drawing.Color.Black
        Me.Line4.Border.LeftStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line4.Border.RightColor = System.Drawing.Color.Black
        Me.Line4.Border.RightStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line4.Border.TopColor = System.Drawing.Color.Black
        Me.Line4.Border.TopStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line4.Height = 0.0!
        Me.Line4.Left = 0.1!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 2.85!
        Me.Line4.Width = 6.8!
        Me.Line4.X1 = 0.1!
        Me.Line4.X2 = 6.9!
        Me.Line4.Y1 = 2.85!
        Me.Line4.Y2 = 2.85!
        '
        'Line5
        '
        Me.Line5.Border.BottomColor = System.Drawing.Color.Black
        Me.Line5.Border.BottomStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line5.Border.LeftColor = System.Drawing.Color.Black
        Me.Line5.Border.LeftStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line5.Border.RightColor = System.Drawing.Color.Black
        Me.Line5.Border.RightStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line5.Border.TopColor = System.Drawing.Color.Black
        Me.Line5.Border.TopStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line5.Height = 0.5999999!
        Me.Line5.Left = 0.1!
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 2.25!
        Me.Line5.Width = 0.0!
        Me.Line5.X1 = 0.1!
        Me.Line5.X2 = 0.1!
        Me.Line5.Y1 = 2.25!
        Me.Line5.Y2 = 2.85!
        '
        'Line6
        '
        Me.Line6.Border.BottomColor = System.Drawing.Color.Black
        Me.Line6.Border.BottomStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line6.Border.LeftColor = System.Drawing.Color.Black
        Me.Line6.Border.LeftStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line6.Border.RightColor = System.Drawing.Color.Black
        Me.Line6.Border.RightStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line6.Border.TopColor = System.Drawing.Color.Black
        Me.Line6.Border.TopStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line6.Height = 0.5999999!
        Me.Line6.Left = 1.6!
        Me.Line6.LineWeight = 1.0!
        Me.Line6.Name = "Line6"
        Me.Line6.Top = 2.25!
        Me.Line6.Width = 0.0!
        Me.Line6.X1 = 1.6!
        Me.Line6.X2 = 1.6!
        Me.Line6.Y1 = 2.25!
        Me.Line6.Y2 = 2.85!
        '
        'Line7
        '
        Me.Line7.Border.BottomColor = System.Drawing.Color.Black
        Me.Line7.Border.BottomStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line7.Border.LeftColor = System.Drawing.Color.Black
        Me.Line7.Border.LeftStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line7.Border.RightColor = System.Drawing.Color.Black
        Me.Line7.Border.RightStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line7.Border.TopColor = System.Drawing.Color.Black
        Me.Line7.Border.TopStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line7.Height = 0.5999999!
        Me.Line7.Left = 3.5!
        Me.Line7.LineWeight = 1.0!
        Me.Line7.Name = "Line7"
        Me.Line7.Top = 2.25!
        Me.Line7.Width = 0.0!
        Me.Line7.X1 = 3.5!
        Me.Line7.X2 = 3.5!
        Me.Line7.Y1 = 2.25!
        Me.Line7.Y2 = 2.85!
        '
        'Line8
        '
        Me.Line8.Border.BottomColor = System.Drawing.Color.Black
        Me.Line8.Border.BottomStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line8.Border.LeftColor = System.Drawing.Color.Black
        Me.Line8.Border.LeftStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line8.Border.RightColor = System.Drawing.Color.Black
        Me.Line8.Border.RightStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line8.Border.TopColor = System.Drawing.Color.Black
        Me.Line8.Border.TopStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line8.Height = 0.5999999!
        Me.Line8.Left = 2.3!
        Me.Line8.LineWeight = 1.0!
        Me.Line8.Name = "Line8"
        Me.Line8.Top = 2.25!
        Me.Line8.Width = 0.0!
        Me.Line8.X1 = 2.3!
        Me.Line8.X2 = 2.3!
        Me.Line8.Y1 = 2.25!
        Me.Line8.Y2 = 2.85!
        '
        'Line9
        '
        Me.Line9.Border.BottomColor = System.Drawing.Color.Black
        Me.Line9.Border.BottomStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line9.Border.LeftColor = System.Drawing.Color.Black
        Me.Line9.Border.LeftStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line9.Border.RightColor = System.Drawing.Color.Black
        Me.Line9.Border.RightStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line9.Border.TopColor = System.Drawing.Color.Black
        Me.Line9.Border.TopStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line9.Height = 0.5999999!
        Me.Line9.Left = 6.9!
        Me.Line9.LineWeight = 1.0!
        Me.Line9.Name = "Line9"
        Me.Line9.Top = 2.25!
        Me.Line9.Width = 0.0!
        Me.Line9.X1 = 6.9!
        Me.Line9.X2 = 6.9!
        Me.Line9.Y1 = 2.25!
        Me.Line9.Y2 = 2.85!
        '
        'Line10
        '
        Me.Line10.Border.BottomColor = System.Drawing.Color.Black
        Me.Line10.Border.BottomStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line10.Border.LeftColor = System.Drawing.Color.Black
        Me.Line10.Border.LeftStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line10.Border.RightColor = System.Drawing.Color.Black
        Me.Line10.Border.RightStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line10.Border.TopColor = System.Drawing.Color.Black
        Me.Line10.Border.TopStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line10.Height = 0.5999999!
        Me.Line10.Left = 4.2!
        Me.Line10.LineWeight = 1.0!
        Me.Line10.Name = "Line10"
        Me.Line10.Top = 2.25!
        Me.Line10.Width = 0.0!
        Me.Line10.X1 = 4.2!
        Me.Line10.X2 = 4.2!
        Me.Line10.Y1 = 2.25!
        Me.Line10.Y2 = 2.85!
        '
        'lblMeisai
        '
        Me.lblMeisai.Border.BottomColor = System.Drawing.Color.Black
        Me.lblMeisai.Border.BottomStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblMeisai.Border.LeftColor = System.Drawing.Color.Black
        Me.lblMeisai.Border.LeftStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblMeisai.Border.RightColor = System.Drawing.Color.Black
        Me.lblMeisai.Border.RightStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblMeisai.Border.TopColor = System.Drawing.Color.Black
        Me.lblMeisai.Border.TopStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblMeisai.Height = 0.2!
        Me.lblMeisai.HyperLink = Nothing
        Me.lblMeisai.Left = 0.1!
        Me.lblMeisai.Name = "lblMeisai"
        Me.lblMeisai.Style = "text-align: center; background-color: Gainsboro; font-size: 8pt; font-family: ＭＳ" & _
            " Ｐゴシック; vertical-align: middle; "
        Me.lblMeisai.Text = "(CODE)・作業・部品・内訳"
        Me.lblMeisai.Top = 2.9!
        Me.lblMeisai.Width = 3.8!
        '
        'Label8
        '
        Me.Label8.Border.BottomColor = System.Drawing.Color.Black
        Me.Label8.Border.BottomStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label8.Border.LeftColor = System.Drawing.Color.Black
        Me.Label8.Border.LeftStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label8.Border.RightColor = System.Drawing.Color.Black
        Me.Label8.Border.RightStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label8.Border.TopColor = System.Drawing.Color.Black
        Me.Label8.Border.TopStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label8.Height = 0.2!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 3.9!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "text-align: center; background-color: Gainsboro; font-size: 8pt; font-family: ＭＳ" & _
            " Ｐゴシック; vertical-align: middle; "
        Me.Label8.Text = "数量"
        Me.Label8.Top = 2.9!
        Me.Label8.Width = 0.55!
        '
        'Label9
        '
        Me.Label9.Border.BottomColor = System.Drawing.Color.Black
        Me.Label9.Border.BottomStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label9.Border.LeftColor = System.Drawing.Color.Black
        Me.Label9.Border.LeftStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label9.Border.RightColor = System.Drawing.Color.Black
        Me.Label9.Border.RightStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label9.Border.TopColor = System.Drawing.Color.Black
        Me.Label9.Border.TopStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label9.Height = 0.2!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 4.45!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "text-align: center; background-color: Gainsboro; font-size: 8pt; font-family: ＭＳ" & _
            " Ｐゴシック; vertical-align: middle; "
        Me.Label9.Text = "部品代"
        Me.Label9.Top = 2.9!
        Me.Label9.Width = 0.75!
        '
        'Label10
        '
        Me.Label10.Border.BottomColor = System.Drawing.Color.Black
        Me.Label10.Border.BottomStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label10.Border.LeftColor = System.Drawing.Color.Black
        Me.Label10.Border.LeftStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label10.Border.RightColor = System.Drawing.Color.Black
        Me.Label10.Border.RightStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label10.Border.TopColor = System.Drawing.Color.Black
        Me.Label10.Border.TopStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label10.Height = 0.2!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 5.2!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "text-align: center; background-color: Gainsboro; font-size: 8pt; font-family: ＭＳ" & _
            " Ｐゴシック; vertical-align: middle; "
        Me.Label10.Text = "技術料"
        Me.Label10.Top = 2.9!
        Me.Label10.Width = 0.75!
        '
        'Label13
        '
        Me.Label13.Border.BottomColor = System.Drawing.Color.Black
        Me.Label13.Border.BottomStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label13.Border.LeftColor = System.Drawing.Color.Black
        Me.Label13.Border.LeftStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label13.Border.RightColor = System.Drawing.Color.Black
        Me.Label13.Border.RightStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label13.Border.TopColor = System.Drawing.Color.Black
        Me.Label13.Border.TopStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label13.Height = 0.2!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 5.95!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "text-align: center; background-color: Gainsboro; font-size: 8pt; font-family: ＭＳ" & _
            " Ｐゴシック; vertical-align: middle; "
        Me.Label13.Text = "諸費用等"
        Me.Label13.Top = 2.9!
        Me.Label13.Width = 0.75!
        '
        'Label16
        '
        Me.Label16.Border.BottomColor = System.Drawing.Color.Black
        Me.Label16.Border.BottomStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label16.Border.LeftColor = System.Drawing.Color.Black
        Me.Label16.Border.LeftStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label16.Border.RightColor = System.Drawing.Color.Black
        Me.Label16.Border.RightStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label16.Border.TopColor = System.Drawing.Color.Black
        Me.Label16.Border.TopStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label16.Height = 0.2!
        Me.Label16.HyperLink = Nothing
        Me.Label16.Left = 6.7!
        Me.Label16.Name = "Label16"
        Me.Label16.Style = "text-align: center; background-color: Gainsboro; font-size: 8pt; font-family: ＭＳ" & _
            " Ｐゴシック; vertical-align: middle; "
        Me.Label16.Text = "税"
        Me.Label16.Top = 2.9!
        Me.Label16.Width = 0.2!
        '
        'Line11
        '
        Me.Line11.Border.BottomColor = System.Drawing.Color.Black
        Me.Line11.Border.BottomStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line11.Border.LeftColor = System.Drawing.Color.Black
        Me.Line11.Border.LeftStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line11.Border.RightColor = System.Drawing.Color.Black
        Me.Line11.Border.RightStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line11.Border.TopColor = System.Drawing.Color.Black
        Me.Line11.Border.TopStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line11.Height = 0.0!
        Me.Line11.Left = 0.1!
        Me.Line11.LineWeight = 1.0!
        Me.Line11.Name = "Line11"
        Me.Line11.Top = 2.9!
        Me.Line11.Width = 6.8!
        Me.Line11.X1 = 0.1!
        Me.Line11.X2 = 6.9!
        Me.Line11.Y1 = 2.9!
        Me.Line11.Y2 = 2.9!
        '
        'Line13
        '
        Me.Line13.Border.BottomColor = System.Drawing.Color.Black
        Me.Line13.Border.BottomStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line13.Border.LeftColor = System.Drawing.Color.Black
        Me.Line13.Border.LeftStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line13.Border.RightColor = System.Drawing.Color.Black
        Me.Line13.Border.RightStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line13.Border.TopColor = System.Drawing.Color.Black
        Me.Line13.Border.TopStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line13.Height = 0.1999998!
        Me.Line13.Left = 0.1!
        Me.Line13.LineWeight = 1.0!
        Me.Line13.Name = "Line13"
        Me.Line13.Top = 2.9!
        Me.Line13.Width = 0.0!
        Me.Line13.X1 = 0.1!
        Me.Line13.X2 = 0.1!
        Me.Line13.Y1 = 2.9!
        Me.Line13.Y2 = 3.1!
        '
        'Line14
        '
        Me.Line14.Border.BottomColor = System.Drawing.Color.Black
        Me.Line14.Border.BottomStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line14.Border.LeftColor = System.Drawing.Color.Black
        Me.Line14.Border.LeftStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line14.Border.RightColor = System.Drawing.Color.Black
        Me.Line14.Border.RightStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line14.Border.TopColor = System.Drawing.Color.Black
        Me.Line14.Border.TopStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line14.Height = 0.1999998!
        Me.Line14.Left = 4.45!
        Me.Line14.LineWeight = 1.0!
        Me.Line14.Name = "Line14"
        Me.Line14.Top = 2.9!
        Me.Line14.Width = 0.0!
        Me.Line14.X1 = 4.45!
        Me.Line14.X2 = 4.45!
        Me.Line14.Y1 = 2.9!
        Me.Line14.Y2 = 3.1!
        '
        'Line15
        '
        Me.Line15.Border.BottomColor = System.Drawing.Color.Black
        Me.Line15.Border.BottomStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line15.Border.LeftColor = System.Drawing.Color.Black
        Me.Line15.Border.LeftStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line15.Border.RightColor = System.Drawing.Color.Black
        Me.Line15.Border.RightStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line15.Border.TopColor = System.Drawing.Color.Black
        Me.Line15.Border.TopStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line15.Height = 0.1999998!
        Me.Line15.Left = 3.9!
        Me.Line15.LineWeight = 1.0!
        Me.Line15.Name = "Line15"
        Me.Line15.Top = 2.9!
        Me.Line15.Width = 0.0!
        Me.Line15.X1 = 3.9!
        Me.Line15.X2 = 3.9!
        Me.Line15.Y1 = 2.9!
        Me.Line15.Y2 = 3.1!
        '
        'Line16
        '
        Me.Line16.Border.BottomColor = System.Drawing.Color.Black
        Me.Line16.Border.BottomStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line16.Border.LeftColor = System.Drawing.Color.Black
        Me.Line16.Border.LeftStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line16.Border.RightColor = System.Drawing.Color.Black
        Me.Line16.Border.RightStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line16.Border.TopColor = System.Drawing.Color.Black
        Me.Line16.Border.TopStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line16.Height = 0.1999998!
        Me.Line16.Left = 5.2!
        Me.Line16.LineWeight = 1.0!
        Me.Line16.Name = "Line16"
        Me.Line16.Top = 2.9!
        Me.Line16.Width = 0.0!
        Me.Line16.X1 = 5.2!
        Me.Line16.X2 = 5.2!
        Me.Line16.Y1 = 2.9!
        Me.Line16.Y2 = 3.1!
        '
        'Line17
        '
        Me.Line17.Border.BottomColor = System.Drawing.Color.Black
        Me.Line17.Border.BottomStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line17.Border.LeftColor = System.Drawing.Color.Black
        Me.Line17.Border.LeftStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line17.Border.RightColor = System.Drawing.Color.Black
        Me.Line17.Border.RightStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line17.Border.TopColor = System.Drawing.Color.Black
        Me.Line17.Border.TopStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line17.Height = 0.1999998!
        Me.Line17.Left = 6.9!
        Me.Line17.LineWeight = 1.0!
        Me.Line17.Name = "Line17"
        Me.Line17.Top = 2.9!
        Me.Line17.Width = 0.0!
        Me.Line17.X1 = 6.9!
        Me.Line17.X2 = 6.9!
        Me.Line17.Y1 = 2.9!
        Me.Line17.Y2 = 3.1!
        '
        'Line18
        '
        Me.Line18.Border.BottomColor = System.Drawing.Color.Black
        Me.Line18.Border.BottomStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line18.Border.LeftColor = System.Drawing.Color.Black
        Me.Line18.Border.LeftStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line18.Border.RightColor = System.Drawing.Color.Black
        Me.Line18.Border.RightStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line18.Border.TopColor = System.Drawing.Color.Black
        Me.Line18.Border.TopStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line18.Height = 0.1999998!
        Me.Line18.Left = 5.95!
        Me.Line18.LineWeight = 1.0!
        Me.Line18.Name = "Line18"
        Me.Line18.Top = 2.9!
        Me.Line18.Width = 0.0!
        Me.Line18.X1 = 5.95!
        Me.Line18.X2 = 5.95!
        Me.Line18.Y1 = 2.9!
        Me.Line18.Y2 = 3.1!
        '
        'Line19
        '
        Me.Line19.Border.BottomColor = System.Drawing.Color.Black
        Me.Line19.Border.BottomStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line19.Border.LeftColor = System.Drawing.Color.Black
        Me.Line19.Border.LeftStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line19.Border.RightColor = System.Drawing.Color.Black
        Me.Line19.Border.RightStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line19.Border.TopColor = System.Drawing.Color.Black
        Me.Line19.Border.TopStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line19.Height = 0.1999998!
        Me.Line19.Left = 6.7!
        Me.Line19.LineWeight = 1.0!
        Me.Line19.Name = "Line19"
        Me.Line19.Top = 2.9!
        Me.Line19.Width = 0.0!
        Me.Line19.X1 = 6.7!
        Me.Line19.X2 = 6.7!
        Me.Line19.Y1 = 2.9!
        Me.Line19.Y2 = 3.1!
        '
        'Line12
        '
        Me.Line12.Border.BottomColor = System.Drawing.Color.Black
        Me.Line12.Border.BottomStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line12.Border.LeftColor = System.Drawing.Color.Black
        Me.Line12.Border.LeftStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line12.Border.RightColor = System.Drawing.Color.Black
        Me.Line12.Border.RightStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line12.Border.TopColor = System.Drawing.Color.Black
        Me.Line12.Border.TopStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line12.Height = 0.0!
        Me.Line12.Left = 0.1!
        Me.Line12.LineWeight = 1.0!
        Me.Line12.Name = "Line12"
        Me.Line12.Top = 3.1!
        Me.Line12.Width = 6.8!
        Me.Line12.X1 = 0.1!
        Me.Line12.X2 = 6.9!
        Me.Line12.Y1 = 3.1!
        Me.Line12.Y2 = 3.1!
        '
        'lblTopRight2
        '
        Me.lblTopRight2.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTopRight2.Border.BottomStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTopRight2.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTopRight2.Border.LeftStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTopRight2.Border.RightColor = System.Drawing.Color.Black
        Me.lblTopRight2.Border.RightStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTopRight2.Border.TopColor = System.Drawing.Color.Black
        Me.lblTopRight2.Border.TopStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTopRight2.Height = 0.2!
        Me.lblTopRight2.HyperLink = Nothing
        Me.lblTopRight2.Left = 5.0!
        Me.lblTopRight2.Name = "lblTopRight2"
        Me.lblTopRight2.Style = "text-align: right; font-weight: normal; font-size: 9pt; font-family: ＭＳ Ｐ明朝; v" & _
            "ertical-align: middle; "
        Me.lblTopRight2.Text = "YYYY/MM/DD"
        Me.lblTopRight2.Top = 0.2!
        Me.lblTopRight2.Width = 1.95!
        '
        'txtOrderNo
        '
        Me.txtOrderNo.Border.BottomColor = System.Drawing.Color.Black
        Me.txtOrderNo.Border.BottomStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtOrderNo.Border.LeftColor = System.Drawing.Color.Black
        Me.txtOrderNo.Border.LeftStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtOrderNo.Border.RightColor = System.Drawing.Color.Black
        Me.txtOrderNo.Border.RightStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtOrderNo.Border.TopColor = System.Drawing.Color.Black
        Me.txtOrderNo.Border.TopStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtOrderNo.Height = 0.2!
        Me.txtOrderNo.Left = 0.0!
        Me.txtOrderNo.Name = "txtOrderNo"
        Me.txtOrderNo.Style = "color: Red; "
        Me.txtOrderNo.Text = "TextBox3"
        Me.txtOrderNo.Top = 0.0!
        Me.txtOrderNo.Visible = False
        Me.txtOrderNo.Width = 0.2!
        '
        'txtTopRight1
        '
        Me.txtTopRight1.Border.BottomColor = System.Drawing.Color.Black
        Me.txtTopRight1.Border.BottomStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTopRight1.Border.LeftColor = System.Drawing.Color.Black
        Me.txtTopRight1.Border.LeftStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTopRight1.Border.RightColor = System.Drawing.Color.Black
        Me.txtTopRight1.Border.RightStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTopRight1.Border.TopColor = System.Drawing.Color.Black
        Me.txtTopRight1.Border.TopStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTopRight1.Height = 0.2!
        Me.txtTopRight1.Left = 0.2!
        Me.txtTopRight1.Name = "txtTopRight1"
        Me.txtTopRight1.Style = "color: Red; "
        Me.txtTopRight1.Text = "TextBox3"
        Me.txtTopRight1.Top = 0.0!
        Me.txtTopRight1.Visible = False
        Me.txtTopRight1.Width = 0.2!
        '
        'txtCarNameCarKindNm
        '
        Me.txtCarNameCarKindNm.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCarNameCarKindNm.Border.BottomStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCarNameCarKindNm.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCarNameCarKindNm.Border.LeftStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCarNameCarKindNm.Border.RightColor = System.Drawing.Color.Black
        Me.txtCarNameCarKindNm.Border.RightStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCarNameCarKindNm.Border.TopColor = System.Drawing.Color.Black
        Me.txtCarNameCarKindNm.Border.TopStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCarNameCarKindNm.Height = 0.2!
        Me.txtCarNameCarKindNm.Left = 0.6!
        Me.txtCarNameCarKindNm.Name = "txtCarNameCarKindNm"
        Me.txtCarNameCarKindNm.Style = "color: Red; "
        Me.txtCarNameCarKindNm.Text = "TextBox3"
        Me.txtCarNameCarKindNm.Top = 0.0!
        Me.txtCarNameCarKindNm.Visible = False
        Me.txtCarNameCarKindNm.Width = 0.2!
        '
        'txtTopRight2
        '
        Me.txtTopRight2.Border.BottomColor = System.Drawing.Color.Black
        Me.txtTopRight2.Border.BottomStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTopRight2.Border.LeftColor = System.Drawing.Color.Black
        Me.txtTopRight2.Border.LeftStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTopRight2.Border.RightColor = System.Drawing.Color.Black
        Me.txtTopRight2.Border.RightStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTopRight2.Border.TopColor = System.Drawing.Color.Black
        Me.txtTopRight2.Border.TopStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTopRight2.Height = 0.2!
        Me.txtTopRight2.Left = 0.4!
        Me.txtTopRight2.Name = "txtTopRight2"
        Me.txtTopRight2.Style = "color: Red; "
        Me.txtTopRight2.Text = "TextBox3"
        Me.txtTopRight2.Top = 0.0!
        Me.txtTopRight2.Visible = False
        Me.txtTopRight2.Width = 0.2!
        '
        'txtShonenTorokuGEEMM
        '
        Me.txtShonenTorokuGEEMM.Border.BottomColor = System.Drawing.Color.Black
        Me.txtShonenTorokuGEEMM.Border.BottomStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShonenTorokuGEEMM.Border.LeftColor = System.Drawing.Color.Black
        Me.txtShonenTorokuGEEMM.Border.LeftStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShonenTorokuGEEMM.Border.RightColor = System.Drawing.Color.Black
        Me.txtShonenTorokuGEEMM.Border.RightStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShonenTorokuGEEMM.Border.TopColor = System.Drawing.Color.Black
        Me.txtShonenTorokuGEEMM.Border.TopStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShonenTorokuGEEMM.Height = 0.2!
        Me.txtShonenTorokuGEEMM.Left = 1.4!
        Me.txtShonenTorokuGEEMM.Name = "txtShonenTorokuGEEMM"
        Me.txtShonenTorokuGEEMM.Style = "color: Red; "
        Me.txtShonenTorokuGEEMM.Text = "TextBox3"
        Me.txtShonenTorokuGEEMM.Top = 0.0!
        Me.txtShonenTorokuGEEMM.Visible = False
        Me.txtShonenTorokuGEEMM.Width = 0.2!
        '
        'txtShadaiBango
        '
        Me.txtShadaiBango.Border.BottomColor = System.Drawing.Color.Black
        Me.txtShadaiBango.Border.BottomStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShadaiBango.Border.LeftColor = System.Drawing.Color.Black
        Me.txtShadaiBango.Border.LeftStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShadaiBango.Border.RightColor = System.Drawing.Color.Black
        Me.txtShadaiBango.Border.RightStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShadaiBango.Border.TopColor = System.Drawing.Color.Black
        Me.txtShadaiBango.Border.TopStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShadaiBango.Height = 0.2!
        Me.txtShadaiBango.Left = 0.8!
        Me.txtShadaiBango.Name = "txtShadaiBango"
        Me.txtShadaiBango.Style = "color: Red; "
        Me.txtShadaiBango.Text = "TextBox3"
        Me.txtShadaiBango.Top = 0.0!
        Me.txtShadaiBango.Visible = False
        Me.txtShadaiBango.Width = 0.2!
        '
        'txtSokoKyori
        '
        Me.txtSokoKyori.Border.BottomColor = System.Drawing.Color.Black
        Me.txtSokoKyori.Border.BottomStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSokoKyori.Border.LeftColor = System.Drawing.Color.Black
        Me.txtSokoKyori.Border.LeftStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSokoKyori.Border.RightColor = System.Drawing.Color.Black
        Me.txtSokoKyori.Border.RightStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSokoKyori.Border.TopColor = System.Drawing.Color.Black
        Me.txtSokoKyori.Border.TopStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSokoKyori.Height = 0.2!
        Me.txtSokoKyori.Left = 1.0!
        Me.txtSokoKyori.Name = "txtSokoKyori"
        Me.txtSokoKyori.Style = "color: Red; "
        Me.txtSokoKyori.Text = "TextBox3"
        Me.txtSokoKyori.Top = 0.0!
        Me.txtSokoKyori.Visible = False
        Me.txtSokoKyori.Width = 0.2!
        '
        'txtKatashikiRuibetsuNo
        '
        Me.txtKatashikiRuibetsuNo.Border.BottomColor = System.Drawing.Color.Black
        Me.txtKatashikiRuibetsuNo.Border.BottomStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKatashikiRuibetsuNo.Border.LeftColor = System.Drawing.Color.Black
        Me.txtKatashikiRuibetsuNo.Border.LeftStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKatashikiRuibetsuNo.Border.RightColor = System.Drawing.Color.Black
        Me.txtKatashikiRuibetsuNo.Border.RightStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKatashikiRuibetsuNo.Border.TopColor = System.Drawing.Color.Black
        Me.txtKatashikiRuibetsuNo.Border.TopStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKatashikiRuibetsuNo.Height = 0.2!
        Me.txtKatashikiRuibetsuNo.Left = 1.2!
        Me.txtKatashikiRuibetsuNo.Name = "txtKatashikiRuibetsuNo"
        Me.txtKatashikiRuibetsuNo.Style = "color: Red; "
        Me.txtKatashikiRuibetsuNo.Text = "TextBox3"
        Me.txtKatashikiRuibetsuNo.Top = 0.0!
        Me.txtKatashikiRuibetsuNo.Visible = False
        Me.txtKatashikiRuibetsuNo.Width = 0.2!
        '
        'txtDateShaken
        '
        Me.txtDateShaken.Border.BottomColor = System.Drawing.Color.Black
        Me.txtDateShaken.Border.BottomStyle = Global.DataDynamics.ActiveReports.BorderLineStyle.None
    End Sub

End Class
