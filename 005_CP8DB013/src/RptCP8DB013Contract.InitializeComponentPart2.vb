Partial Public Class RptCP8DB013Contract
    Inherits DataDynamics.ActiveReports.ActiveReport3

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me.lblCarName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCarName.Border.LeftColor = System.Drawing.Color.Black
        Me.lblCarName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCarName.Border.RightColor = System.Drawing.Color.Black
        Me.lblCarName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCarName.Border.TopColor = System.Drawing.Color.Black
        Me.lblCarName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCarName.Height = 0.2!
        Me.lblCarName.HyperLink = Nothing
        Me.lblCarName.Left = 3.02!
        Me.lblCarName.MultiLine = False
        Me.lblCarName.Name = "lblCarName"
        Me.lblCarName.Style = "text-align: left; font-weight: normal; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblCarName.Text = "壱弐参四五六七八九十壱弐参四五六七八九十壱弐参四五六七八九十壱弐参四五六七八九十壱弐参四五六七八九十"
        Me.lblCarName.Top = 1.4!
        Me.lblCarName.Width = 3.78!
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
        Me.lblKatashiki.Height = 0.188!
        Me.lblKatashiki.HyperLink = Nothing
        Me.lblKatashiki.Left = 0.82!
        Me.lblKatashiki.Name = "lblKatashiki"
        Me.lblKatashiki.Style = "text-align: left; font-weight: normal; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblKatashiki.Text = "1234567890"
        Me.lblKatashiki.Top = 1.6!
        Me.lblKatashiki.Width = 1.48!
        '
        'Label16
        '
        Me.Label16.Border.BottomColor = System.Drawing.Color.Black
        Me.Label16.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label16.Border.LeftColor = System.Drawing.Color.Black
        Me.Label16.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label16.Border.RightColor = System.Drawing.Color.Black
        Me.Label16.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label16.Border.TopColor = System.Drawing.Color.Black
        Me.Label16.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label16.Height = 0.2!
        Me.Label16.HyperLink = Nothing
        Me.Label16.Left = 0.1!
        Me.Label16.Name = "Label16"
        Me.Label16.Style = "text-align: center; font-weight: normal; font-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label16.Text = "型　　式"
        Me.Label16.Top = 1.6!
        Me.Label16.Width = 0.7!
        '
        'Label14
        '
        Me.Label14.Border.BottomColor = System.Drawing.Color.Black
        Me.Label14.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label14.Border.LeftColor = System.Drawing.Color.Black
        Me.Label14.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label14.Border.RightColor = System.Drawing.Color.Black
        Me.Label14.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label14.Border.TopColor = System.Drawing.Color.Black
        Me.Label14.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label14.Height = 0.2!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 2.3!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "text-align: center; font-weight: normal; font-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label14.Text = "車台番号"
        Me.Label14.Top = 1.6!
        Me.Label14.Width = 0.7!
        '
        'Label17
        '
        Me.Label17.Border.BottomColor = System.Drawing.Color.Black
        Me.Label17.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label17.Border.LeftColor = System.Drawing.Color.Black
        Me.Label17.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label17.Border.RightColor = System.Drawing.Color.Black
        Me.Label17.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label17.Border.TopColor = System.Drawing.Color.Black
        Me.Label17.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label17.Height = 0.2!
        Me.Label17.HyperLink = Nothing
        Me.Label17.Left = 0.1!
        Me.Label17.Name = "Label17"
        Me.Label17.Style = "text-align: center; font-weight: normal; font-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label17.Text = "初年度登録"
        Me.Label17.Top = 1.8!
        Me.Label17.Width = 0.7!
        '
        'lblOwnerTate
        '
        Me.lblOwnerTate.Border.BottomColor = System.Drawing.Color.Black
        Me.lblOwnerTate.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblOwnerTate.Border.LeftColor = System.Drawing.Color.Black
        Me.lblOwnerTate.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblOwnerTate.Border.RightColor = System.Drawing.Color.Black
        Me.lblOwnerTate.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblOwnerTate.Border.TopColor = System.Drawing.Color.Black
        Me.lblOwnerTate.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblOwnerTate.Height = 0.4!
        Me.lblOwnerTate.HyperLink = Nothing
        Me.lblOwnerTate.Left = 0.1!
        Me.lblOwnerTate.Name = "lblOwnerTate"
        Me.lblOwnerTate.Style = "text-align: center; font-weight: normal; font-size: 8pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.lblOwnerTate.Text = "所有者"
        Me.lblOwnerTate.Top = 2.0!
        Me.lblOwnerTate.Width = 0.2!
        '
        'lblShonenEEMM
        '
        Me.lblShonenEEMM.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShonenEEMM.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShonenEEMM.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShonenEEMM.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShonenEEMM.Border.RightColor = System.Drawing.Color.Black
        Me.lblShonenEEMM.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShonenEEMM.Border.TopColor = System.Drawing.Color.Black
        Me.lblShonenEEMM.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShonenEEMM.Height = 0.2!
        Me.lblShonenEEMM.HyperLink = Nothing
        Me.lblShonenEEMM.Left = 0.8!
        Me.lblShonenEEMM.Name = "lblShonenEEMM"
        Me.lblShonenEEMM.Style = "text-align: center; font-weight: normal; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblShonenEEMM.Text = "平成88年88月"
        Me.lblShonenEEMM.Top = 1.8!
        Me.lblShonenEEMM.Width = 0.8!
        '
        'Label20
        '
        Me.Label20.Border.BottomColor = System.Drawing.Color.Black
        Me.Label20.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label20.Border.LeftColor = System.Drawing.Color.Black
        Me.Label20.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label20.Border.RightColor = System.Drawing.Color.Black
        Me.Label20.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label20.Border.TopColor = System.Drawing.Color.Black
        Me.Label20.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label20.Height = 0.2!
        Me.Label20.HyperLink = Nothing
        Me.Label20.Left = 1.6!
        Me.Label20.Name = "Label20"
        Me.Label20.Style = "text-align: center; font-weight: normal; font-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label20.Text = "登録年月日"
        Me.Label20.Top = 1.8!
        Me.Label20.Width = 0.7!
        '
        'lblDateToroku
        '
        Me.lblDateToroku.Border.BottomColor = System.Drawing.Color.Black
        Me.lblDateToroku.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDateToroku.Border.LeftColor = System.Drawing.Color.Black
        Me.lblDateToroku.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDateToroku.Border.RightColor = System.Drawing.Color.Black
        Me.lblDateToroku.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDateToroku.Border.TopColor = System.Drawing.Color.Black
        Me.lblDateToroku.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDateToroku.Height = 0.2!
        Me.lblDateToroku.HyperLink = Nothing
        Me.lblDateToroku.Left = 2.3!
        Me.lblDateToroku.Name = "lblDateToroku"
        Me.lblDateToroku.Style = "text-align: center; font-weight: normal; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblDateToroku.Text = "平成88年00月22日"
        Me.lblDateToroku.Top = 1.8!
        Me.lblDateToroku.Width = 1.1!
        '
        'Label22
        '
        Me.Label22.Border.BottomColor = System.Drawing.Color.Black
        Me.Label22.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label22.Border.LeftColor = System.Drawing.Color.Black
        Me.Label22.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label22.Border.RightColor = System.Drawing.Color.Black
        Me.Label22.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label22.Border.TopColor = System.Drawing.Color.Black
        Me.Label22.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label22.Height = 0.2!
        Me.Label22.HyperLink = Nothing
        Me.Label22.Left = 3.4!
        Me.Label22.Name = "Label22"
        Me.Label22.Style = "text-align: center; font-weight: normal; font-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label22.Text = "車検満了日"
        Me.Label22.Top = 1.8!
        Me.Label22.Width = 0.7!
        '
        'lblDateShaken
        '
        Me.lblDateShaken.Border.BottomColor = System.Drawing.Color.Black
        Me.lblDateShaken.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDateShaken.Border.LeftColor = System.Drawing.Color.Black
        Me.lblDateShaken.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDateShaken.Border.RightColor = System.Drawing.Color.Black
        Me.lblDateShaken.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDateShaken.Border.TopColor = System.Drawing.Color.Black
        Me.lblDateShaken.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDateShaken.Height = 0.2!
        Me.lblDateShaken.HyperLink = Nothing
        Me.lblDateShaken.Left = 4.1!
        Me.lblDateShaken.Name = "lblDateShaken"
        Me.lblDateShaken.Style = "text-align: center; font-weight: normal; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblDateShaken.Text = "平成88年00月22日"
        Me.lblDateShaken.Top = 1.8!
        Me.lblDateShaken.Width = 1.1!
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
        Me.Label24.Height = 0.2!
        Me.Label24.HyperLink = Nothing
        Me.Label24.Left = 5.2!
        Me.Label24.Name = "Label24"
        Me.Label24.Style = "text-align: center; font-weight: normal; font-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label24.Text = "走行距離数"
        Me.Label24.Top = 1.8!
        Me.Label24.Width = 0.7!
        '
        'Label15
        '
        Me.Label15.Border.BottomColor = System.Drawing.Color.Black
        Me.Label15.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label15.Border.LeftColor = System.Drawing.Color.Black
        Me.Label15.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label15.Border.RightColor = System.Drawing.Color.Black
        Me.Label15.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label15.Border.TopColor = System.Drawing.Color.Black
        Me.Label15.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label15.Height = 0.2!
        Me.Label15.HyperLink = Nothing
        Me.Label15.Left = 0.3!
        Me.Label15.Name = "Label15"
        Me.Label15.Style = "text-align: center; font-weight: normal; font-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label15.Text = "氏　名"
        Me.Label15.Top = 2.0!
        Me.Label15.Width = 0.5!
        '
        'Label18
        '
        Me.Label18.Border.BottomColor = System.Drawing.Color.Black
        Me.Label18.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label18.Border.LeftColor = System.Drawing.Color.Black
        Me.Label18.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label18.Border.RightColor = System.Drawing.Color.Black
        Me.Label18.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label18.Border.TopColor = System.Drawing.Color.Black
        Me.Label18.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label18.Height = 0.2!
        Me.Label18.HyperLink = Nothing
        Me.Label18.Left = 0.3!
        Me.Label18.Name = "Label18"
        Me.Label18.Style = "text-align: center; font-weight: normal; font-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label18.Text = "住　所"
        Me.Label18.Top = 2.2!
        Me.Label18.Width = 0.5!
        '
        'lblOperatorTate
        '
        Me.lblOperatorTate.Border.BottomColor = System.Drawing.Color.Black
        Me.lblOperatorTate.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblOperatorTate.Border.LeftColor = System.Drawing.Color.Black
        Me.lblOperatorTate.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblOperatorTate.Border.RightColor = System.Drawing.Color.Black
        Me.lblOperatorTate.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblOperatorTate.Border.TopColor = System.Drawing.Color.Black
        Me.lblOperatorTate.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblOperatorTate.Height = 0.4!
        Me.lblOperatorTate.HyperLink = Nothing
        Me.lblOperatorTate.Left = 0.1!
        Me.lblOperatorTate.Name = "lblOperatorTate"
        Me.lblOperatorTate.Style = "text-align: center; font-weight: normal; font-size: 8pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.lblOperatorTate.Text = "使用者"
        Me.lblOperatorTate.Top = 2.4!
        Me.lblOperatorTate.Width = 0.2!
        '
        'Label26
        '
        Me.Label26.Border.BottomColor = System.Drawing.Color.Black
        Me.Label26.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label26.Border.LeftColor = System.Drawing.Color.Black
        Me.Label26.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label26.Border.RightColor = System.Drawing.Color.Black
        Me.Label26.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label26.Border.TopColor = System.Drawing.Color.Black
        Me.Label26.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label26.Height = 0.2!
        Me.Label26.HyperLink = Nothing
        Me.Label26.Left = 0.3!
        Me.Label26.Name = "Label26"
        Me.Label26.Style = "text-align: center; font-weight: normal; font-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label26.Text = "氏　名"
        Me.Label26.Top = 2.4!
        Me.Label26.Width = 0.5!
        '
        'Label30
        '
        Me.Label30.Border.BottomColor = System.Drawing.Color.Black
        Me.Label30.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label30.Border.LeftColor = System.Drawing.Color.Black
        Me.Label30.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label30.Border.RightColor = System.Drawing.Color.Black
        Me.Label30.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label30.Border.TopColor = System.Drawing.Color.Black
        Me.Label30.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label30.Height = 0.2!
        Me.Label30.HyperLink = Nothing
        Me.Label30.Left = 0.3!
        Me.Label30.Name = "Label30"
        Me.Label30.Style = "text-align: center; font-weight: normal; font-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label30.Text = "住　所"
        Me.Label30.Top = 2.6!
        Me.Label30.Width = 0.5!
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
        Me.Label19.Left = 0.1!
        Me.Label19.Name = "Label19"
        Me.Label19.Style = "text-align: center; font-weight: normal; font-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label19.Text = "契 　約 　日"
        Me.Label19.Top = 3.1!
        Me.Label19.Width = 1.0!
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
        Me.Label21.Left = 2.3!
        Me.Label21.Name = "Label21"
        Me.Label21.Style = "text-align: center; font-weight: normal; font-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label21.Text = "車両引渡し日"
        Me.Label21.Top = 3.1!
        Me.Label21.Width = 1.0!
        '
        'Label23
        '
        Me.Label23.Border.BottomColor = System.Drawing.Color.Black
        Me.Label23.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label23.Border.LeftColor = System.Drawing.Color.Black
        Me.Label23.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label23.Border.RightColor = System.Drawing.Color.Black
        Me.Label23.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label23.Border.TopColor = System.Drawing.Color.Black
        Me.Label23.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label23.Height = 0.2!
        Me.Label23.HyperLink = Nothing
        Me.Label23.Left = 4.5!
        Me.Label23.Name = "Label23"
        Me.Label23.Style = "text-align: center; font-weight: normal; font-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label23.Text = "登録名義変更期日"
        Me.Label23.Top = 3.125!
        Me.Label23.Width = 1.1!
        '
        'Label25
        '
        Me.Label25.Border.BottomColor = System.Drawing.Color.Black
        Me.Label25.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label25.Border.LeftColor = System.Drawing.Color.Black
        Me.Label25.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label25.Border.RightColor = System.Drawing.Color.Black
        Me.Label25.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label25.Border.TopColor = System.Drawing.Color.Black
        Me.Label25.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label25.Height = 0.2!
        Me.Label25.HyperLink = Nothing
        Me.Label25.Left = 0.1!
        Me.Label25.Name = "Label25"
        Me.Label25.Style = "text-align: center; font-weight: normal; font-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label25.Text = "登録名義変更済み新検査証の複写引渡し日"
        Me.Label25.Top = 3.3!
        Me.Label25.Width = 2.5!
        '
        'Label34
        '
        Me.Label34.Border.BottomColor = System.Drawing.Color.Black
        Me.Label34.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label34.Border.LeftColor = System.Drawing.Color.Black
        Me.Label34.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label34.Border.RightColor = System.Drawing.Color.Black
        Me.Label34.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label34.Border.TopColor = System.Drawing.Color.Black
        Me.Label34.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label34.Height = 0.2!
        Me.Label34.HyperLink = Nothing
        Me.Label34.Left = 0.1!
        Me.Label34.Name = "Label34"
        Me.Label34.Style = "text-align: center; font-weight: normal; font-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label34.Text = "車両価格"
        Me.Label34.Top = 3.9!
        Me.Label34.Width = 0.9!
        '
        'Label35
        '
        Me.Label35.Border.BottomColor = System.Drawing.Color.Black
        Me.Label35.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label35.Border.LeftColor = System.Drawing.Color.Black
        Me.Label35.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label35.Border.RightColor = System.Drawing.Color.Black
        Me.Label35.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label35.Border.TopColor = System.Drawing.Color.Black
        Me.Label35.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label35.Height = 0.2!
        Me.Label35.HyperLink = Nothing
        Me.Label35.Left = 1.8!
        Me.Label35.Name = "Label35"
        Me.Label35.Style = "text-align: center; font-weight: normal; font-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label35.Text = "自賠責保険料"
        Me.Label35.Top = 3.9!
        Me.Label35.Width = 0.9!
        '
        'Label36
        '
        Me.Label36.Border.BottomColor = System.Drawing.Color.Black
        Me.Label36.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label36.Border.LeftColor = System.Drawing.Color.Black
        Me.Label36.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label36.Border.RightColor = System.Drawing.Color.Black
        Me.Label36.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label36.Border.TopColor = System.Drawing.Color.Black
        Me.Label36.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label36.Height = 0.2!
        Me.Label36.HyperLink = Nothing
        Me.Label36.Left = 3.4!
        Me.Label36.Name = "Label36"
        Me.Label36.Style = "text-align: center; font-weight: normal; font-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label36.Text = "自動車税"
        Me.Label36.Top = 3.9!
        Me.Label36.Width = 0.9!
        '
        'Label37
        '
        Me.Label37.Border.BottomColor = System.Drawing.Color.Black
        Me.Label37.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label37.Border.LeftColor = System.Drawing.Color.Black
        Me.Label37.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label37.Border.RightColor = System.Drawing.Color.Black
        Me.Label37.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label37.Border.TopColor = System.Drawing.Color.Black
        Me.Label37.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label37.Height = 0.2!
        Me.Label37.HyperLink = Nothing
        Me.Label37.Left = 5.0!
        Me.Label37.Name = "Label37"
        Me.Label37.Style = "text-align: center; font-weight: normal; font-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label37.Text = "リサイクル預託金"
        Me.Label37.Top = 3.9!
        Me.Label37.Width = 1.1!
        '
        'Label38
        '
        Me.Label38.Border.BottomColor = System.Drawing.Color.Black
        Me.Label38.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label38.Border.LeftColor = System.Drawing.Color.Black
        Me.Label38.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label38.Border.RightColor = System.Drawing.Color.Black
        Me.Label38.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label38.Border.TopColor = System.Drawing.Color.Black
        Me.Label38.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label38.Height = 0.2!
        Me.Label38.HyperLink = Nothing
        Me.Label38.Left = 0.1!
        Me.Label38.Name = "Label38"
        Me.Label38.Style = "text-align: center; font-weight: normal; font-size: 11pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label38.Text = "本    件    自    動    車    売    買    の    合    計    金    額"
        Me.Label38.Top = 4.1!
        Me.Label38.Width = 4.2!
        '
        'Label39
        '
        Me.Label39.Border.BottomColor = System.Drawing.Color.Black
        Me.Label39.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label39.Border.LeftColor = System.Drawing.Color.Black
        Me.Label39.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label39.Border.RightColor = System.Drawing.Color.Black
        Me.Label39.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label39.Border.TopColor = System.Drawing.Color.Black
        Me.Label39.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label39.Height = 0.2!
        Me.Label39.HyperLink = Nothing
        Me.Label39.Left = 0.1!
        Me.Label39.Name = "Label39"
        Me.Label39.Style = "text-align: right; font-weight: normal; font-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label39.Text = "登録名義変更申請手続に伴う諸費用は"
        Me.Label39.Top = 3.5!
        Me.Label39.Width = 2.2!
        '
        'Label40
        '
        Me.Label40.Border.BottomColor = System.Drawing.Color.Black
        Me.Label40.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label40.Border.LeftColor = System.Drawing.Color.Black
        Me.Label40.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label40.Border.RightColor = System.Drawing.Color.Black
        Me.Label40.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label40.Border.TopColor = System.Drawing.Color.Black
        Me.Label40.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label40.Height = 0.2!
        Me.Label40.HyperLink = Nothing
        Me.Label40.Left = 2.6!
        Me.Label40.Name = "Label40"
        Me.Label40.Style = "text-align: left; font-weight: normal; font-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label40.Text = "の負担とする。"
        Me.Label40.Top = 3.5!
        Me.Label40.Width = 1.5!
        '
        'lblDateContract
        '
        Me.lblDateContract.Border.BottomColor = System.Drawing.Color.Black
        Me.lblDateContract.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDateContract.Border.LeftColor = System.Drawing.Color.Black
        Me.lblDateContract.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDateContract.Border.RightColor = System.Drawing.Color.Black
        Me.lblDateContract.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDateContract.Border.TopColor = System.Drawing.Color.Black
        Me.lblDateContract.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDateContract.Height = 0.2!
        Me.lblDateContract.HyperLink = Nothing
        Me.lblDateContract.Left = 1.1!
        Me.lblDateContract.Name = "lblDateContract"
        Me.lblDateContract.Style = "text-align: center; font-weight: normal; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblDateContract.Text = "平成88年00月22日"
        Me.lblDateContract.Top = 3.1!
        Me.lblDateContract.Width = 1.2!
        '
        'lblDateMeigiHenko
        '
        Me.lblDateMeigiHenko.Border.BottomColor = System.Drawing.Color.Black
        Me.lblDateMeigiHenko.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDateMeigiHenko.Border.LeftColor = System.Drawing.Color.Black
        Me.lblDateMeigiHenko.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDateMeigiHenko.Border.RightColor = System.Drawing.Color.Black
        Me.lblDateMeigiHenko.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDateMeigiHenko.Border.TopColor = System.Drawing.Color.Black
        Me.lblDateMeigiHenko.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDateMeigiHenko.Height = 0.2!
        Me.lblDateMeigiHenko.HyperLink = Nothing
        Me.lblDateMeigiHenko.Left = 5.6!
        Me.lblDateMeigiHenko.Name = "lblDateMeigiHenko"
        Me.lblDateMeigiHenko.Style = "text-align: center; font-weight: normal; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblDateMeigiHenko.Text = "平成88年00月22日"
        Me.lblDateMeigiHenko.Top = 3.1!
        Me.lblDateMeigiHenko.Width = 1.2!
        '
        'lblCurJibaseki
        '
        Me.lblCurJibaseki.Border.BottomColor = System.Drawing.Color.Black
        Me.lblCurJibaseki.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCurJibaseki.Border.LeftColor = System.Drawing.Color.Black
        Me.lblCurJibaseki.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCurJibaseki.Border.RightColor = System.Drawing.Color.Black
        Me.lblCurJibaseki.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCurJibaseki.Border.TopColor = System.Drawing.Color.Black
        Me.lblCurJibaseki.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCurJibaseki.Height = 0.2!
        Me.lblCurJibaseki.HyperLink = Nothing
        Me.lblCurJibaseki.Left = 2.7!
        Me.lblCurJibaseki.Name = "lblCurJibaseki"
        Me.lblCurJibaseki.Style = "color: Black; text-align: right; font-weight: normal; background-color: White; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.lblCurJibaseki.Text = "999,999"
        Me.lblCurJibaseki.Top = 3.9!
        Me.lblCurJibaseki.Width = 0.55!
        '
        'lblCurJidoshaZei
        '
        Me.lblCurJidoshaZei.Border.BottomColor = System.Drawing.Color.Black
        Me.lblCurJidoshaZei.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCurJidoshaZei.Border.LeftColor = System.Drawing.Color.Black
        Me.lblCurJidoshaZei.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCurJidoshaZei.Border.RightColor = System.Drawing.Color.Black
        Me.lblCurJidoshaZei.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCurJidoshaZei.Border.TopColor = System.Drawing.Color.Black
        Me.lblCurJidoshaZei.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCurJidoshaZei.Height = 0.2!
        Me.lblCurJidoshaZei.HyperLink = Nothing
        Me.lblCurJidoshaZei.Left = 4.3!
        Me.lblCurJidoshaZei.Name = "lblCurJidoshaZei"
        Me.lblCurJidoshaZei.Style = "color: Black; text-align: right; font-weight: normal; background-color: White; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.lblCurJidoshaZei.Text = "999,999"
        Me.lblCurJidoshaZei.Top = 3.9!
        Me.lblCurJidoshaZei.Width = 0.55!
        '
        'lblCurReCycle
        '
        Me.lblCurReCycle.Border.BottomColor = System.Drawing.Color.Black
        Me.lblCurReCycle.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCurReCycle.Border.LeftColor = System.Drawing.Color.Black
        Me.lblCurReCycle.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCurReCycle.Border.RightColor = System.Drawing.Color.Black
        Me.lblCurReCycle.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCurReCycle.Border.TopColor = System.Drawing.Color.Black
        Me.lblCurReCycle.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCurReCycle.Height = 0.2!
        Me.lblCurReCycle.HyperLink = Nothing
        Me.lblCurReCycle.Left = 6.1!
        Me.lblCurReCycle.Name = "lblCurReCycle"
        Me.lblCurReCycle.Style = "color: Black; text-align: right; font-weight: normal; background-color: White; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.lblCurReCycle.Text = "999,999"
        Me.lblCurReCycle.Top = 3.9!
        Me.lblCurReCycle.Width = 0.55!
        '
        'lblCurTotalPrice
        '
        Me.lblCurTotalPrice.Border.BottomColor = System.Drawing.Color.Black
        Me.lblCurTotalPrice.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCurTotalPrice.Border.LeftColor = System.Drawing.Color.Black
        Me.lblCurTotalPrice.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCurTotalPrice.Border.RightColor = System.Drawing.Color.Black
        Me.lblCurTotalPrice.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCurTotalPrice.Border.TopColor = System.Drawing.Color.Black
        Me.lblCurTotalPrice.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCurTotalPrice.Height = 0.2!
        Me.lblCurTotalPrice.HyperLink = Nothing
        Me.lblCurTotalPrice.Left = 4.4!
        Me.lblCurTotalPrice.Name = "lblCurTotalPrice"
        Me.lblCurTotalPrice.Style = "color: Black; text-align: center; font-weight: bold; background-color: White; font-size: 11pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.lblCurTotalPrice.Text = "￥９９．９９９．９９９ -"
        Me.lblCurTotalPrice.Top = 4.1!
        Me.lblCurTotalPrice.Width = 2.3!
        '
        'lblShoiyoFutan
        '
        Me.lblShoiyoFutan.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShoiyoFutan.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShoiyoFutan.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShoiyoFutan.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShoiyoFutan.Border.RightColor = System.Drawing.Color.Black
        Me.lblShoiyoFutan.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShoiyoFutan.Border.TopColor = System.Drawing.Color.Black
        Me.lblShoiyoFutan.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShoiyoFutan.Height = 0.2!
        Me.lblShoiyoFutan.HyperLink = Nothing
        Me.lblShoiyoFutan.Left = 2.3!
        Me.lblShoiyoFutan.Name = "lblShoiyoFutan"
        Me.lblShoiyoFutan.Style = "text-align: center; font-weight: normal; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblShoiyoFutan.Text = "乙"
        Me.lblShoiyoFutan.Top = 3.5!
        Me.lblShoiyoFutan.Width = 0.3!
        '
        'Label41
        '
        Me.Label41.Border.BottomColor = System.Drawing.Color.Black
        Me.Label41.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label41.Border.LeftColor = System.Drawing.Color.Black
        Me.Label41.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label41.Border.RightColor = System.Drawing.Color.Black
        Me.Label41.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label41.Border.TopColor = System.Drawing.Color.Black
        Me.Label41.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label41.Height = 0.2!
        Me.Label41.HyperLink = Nothing
        Me.Label41.Left = 0.1!
        Me.Label41.Name = "Label41"
        Me.Label41.Style = "text-align: center; font-weight: normal; font-size: 8.7pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label41.Text = "契約解除損害金"
        Me.Label41.Top = 3.7!
        Me.Label41.Width = 0.9!
        '
        'lblKaijoSonkinPercent
        '
        Me.lblKaijoSonkinPercent.Border.BottomColor = System.Drawing.Color.Black
        Me.lblKaijoSonkinPercent.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKaijoSonkinPercent.Border.LeftColor = System.Drawing.Color.Black
        Me.lblKaijoSonkinPercent.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKaijoSonkinPercent.Border.RightColor = System.Drawing.Color.Black
        Me.lblKaijoSonkinPercent.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKaijoSonkinPercent.Border.TopColor = System.Drawing.Color.Black
        Me.lblKaijoSonkinPercent.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKaijoSonkinPercent.Height = 0.2!
        Me.lblKaijoSonkinPercent.HyperLink = Nothing
        Me.lblKaijoSonkinPercent.Left = 1.1!
        Me.lblKaijoSonkinPercent.Name = "lblKaijoSonkinPercent"
        Me.lblKaijoSonkinPercent.Style = "text-align: left; font-weight: normal; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblKaijoSonkinPercent.Text = "本件自動車車両価格の９９９%"
        Me.lblKaijoSonkinPercent.Top = 3.7!
        Me.lblKaijoSonkinPercent.Width = 2.8!
        '
        'lblDaysKensashoWatashi
        '
        Me.lblDaysKensashoWatashi.Border.BottomColor = System.Drawing.Color.Black
    End Sub

End Class
