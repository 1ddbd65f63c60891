Partial Public Class Rpt_EstAE02
    Inherits DataDynamics.ActiveReports.ActiveReport3

#Region "Windows フォーム デザイナで生成されたコード "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()
        Me.lblShitadoriKatashiki.Height = 0.16!
        Me.lblShitadoriKatashiki.HyperLink = Nothing
        Me.lblShitadoriKatashiki.Left = 4.39!
        Me.lblShitadoriKatashiki.Name = "lblShitadoriKatashiki"
        Me.lblShitadoriKatashiki.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblShitadoriKatashiki.Text = "lblShitadoriKatashiki"
        Me.lblShitadoriKatashiki.Top = 6.683333!
        Me.lblShitadoriKatashiki.Width = 1.5!
        '
        'lblShitadoriShakennbi
        '
        Me.lblShitadoriShakennbi.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShitadoriShakennbi.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriShakennbi.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShitadoriShakennbi.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriShakennbi.Border.RightColor = System.Drawing.Color.Black
        Me.lblShitadoriShakennbi.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriShakennbi.Border.TopColor = System.Drawing.Color.Black
        Me.lblShitadoriShakennbi.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriShakennbi.Height = 0.16!
        Me.lblShitadoriShakennbi.HyperLink = Nothing
        Me.lblShitadoriShakennbi.Left = 4.39!
        Me.lblShitadoriShakennbi.Name = "lblShitadoriShakennbi"
        Me.lblShitadoriShakennbi.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblShitadoriShakennbi.Text = "lblShitadoriShakennbi"
        Me.lblShitadoriShakennbi.Top = 6.85!
        Me.lblShitadoriShakennbi.Width = 1.35!
        '
        'lblShitadoriJibaiMikeika
        '
        Me.lblShitadoriJibaiMikeika.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShitadoriJibaiMikeika.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriJibaiMikeika.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShitadoriJibaiMikeika.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriJibaiMikeika.Border.RightColor = System.Drawing.Color.Black
        Me.lblShitadoriJibaiMikeika.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriJibaiMikeika.Border.TopColor = System.Drawing.Color.Black
        Me.lblShitadoriJibaiMikeika.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriJibaiMikeika.Height = 0.16!
        Me.lblShitadoriJibaiMikeika.HyperLink = Nothing
        Me.lblShitadoriJibaiMikeika.Left = 4.39!
        Me.lblShitadoriJibaiMikeika.Name = "lblShitadoriJibaiMikeika"
        Me.lblShitadoriJibaiMikeika.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblShitadoriJibaiMikeika.Text = "lblShitadoriJibaiMikeika"
        Me.lblShitadoriJibaiMikeika.Top = 7.016666!
        Me.lblShitadoriJibaiMikeika.Width = 1.4!
        '
        'lblShitadoriTorokuNo
        '
        Me.lblShitadoriTorokuNo.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShitadoriTorokuNo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriTorokuNo.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShitadoriTorokuNo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriTorokuNo.Border.RightColor = System.Drawing.Color.Black
        Me.lblShitadoriTorokuNo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriTorokuNo.Border.TopColor = System.Drawing.Color.Black
        Me.lblShitadoriTorokuNo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriTorokuNo.Height = 0.16!
        Me.lblShitadoriTorokuNo.HyperLink = Nothing
        Me.lblShitadoriTorokuNo.Left = 6.21!
        Me.lblShitadoriTorokuNo.Name = "lblShitadoriTorokuNo"
        Me.lblShitadoriTorokuNo.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblShitadoriTorokuNo.Text = "lblShitadoriTorokuNo"
        Me.lblShitadoriTorokuNo.Top = 6.516666!
        Me.lblShitadoriTorokuNo.Width = 1.35!
        '
        'lblShitadoriShadaiNo
        '
        Me.lblShitadoriShadaiNo.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShitadoriShadaiNo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriShadaiNo.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShitadoriShadaiNo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriShadaiNo.Border.RightColor = System.Drawing.Color.Black
        Me.lblShitadoriShadaiNo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriShadaiNo.Border.TopColor = System.Drawing.Color.Black
        Me.lblShitadoriShadaiNo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriShadaiNo.Height = 0.16!
        Me.lblShitadoriShadaiNo.HyperLink = Nothing
        Me.lblShitadoriShadaiNo.Left = 6.21!
        Me.lblShitadoriShadaiNo.Name = "lblShitadoriShadaiNo"
        Me.lblShitadoriShadaiNo.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblShitadoriShadaiNo.Text = "lblShitadoriShadaiNo"
        Me.lblShitadoriShadaiNo.Top = 6.683333!
        Me.lblShitadoriShadaiNo.Width = 1.35!
        '
        'lblShidadoriSoko
        '
        Me.lblShidadoriSoko.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShidadoriSoko.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShidadoriSoko.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShidadoriSoko.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShidadoriSoko.Border.RightColor = System.Drawing.Color.Black
        Me.lblShidadoriSoko.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShidadoriSoko.Border.TopColor = System.Drawing.Color.Black
        Me.lblShidadoriSoko.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShidadoriSoko.Height = 0.16!
        Me.lblShidadoriSoko.HyperLink = Nothing
        Me.lblShidadoriSoko.Left = 6.21!
        Me.lblShidadoriSoko.Name = "lblShidadoriSoko"
        Me.lblShidadoriSoko.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblShidadoriSoko.Text = "lblShidadoriSoko"
        Me.lblShidadoriSoko.Top = 6.85!
        Me.lblShidadoriSoko.Width = 1.34!
        '
        'lblShitadoriZeiMikeika
        '
        Me.lblShitadoriZeiMikeika.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShitadoriZeiMikeika.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriZeiMikeika.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShitadoriZeiMikeika.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriZeiMikeika.Border.RightColor = System.Drawing.Color.Black
        Me.lblShitadoriZeiMikeika.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriZeiMikeika.Border.TopColor = System.Drawing.Color.Black
        Me.lblShitadoriZeiMikeika.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriZeiMikeika.Height = 0.16!
        Me.lblShitadoriZeiMikeika.HyperLink = Nothing
        Me.lblShitadoriZeiMikeika.Left = 6.21!
        Me.lblShitadoriZeiMikeika.Name = "lblShitadoriZeiMikeika"
        Me.lblShitadoriZeiMikeika.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblShitadoriZeiMikeika.Text = "lblShitadoriZeiMikeika"
        Me.lblShitadoriZeiMikeika.Top = 7.016666!
        Me.lblShitadoriZeiMikeika.Width = 0.55!
        '
        'lblShidatoriKakaku
        '
        Me.lblShidatoriKakaku.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShidatoriKakaku.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShidatoriKakaku.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShidatoriKakaku.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShidatoriKakaku.Border.RightColor = System.Drawing.Color.Black
        Me.lblShidatoriKakaku.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShidatoriKakaku.Border.TopColor = System.Drawing.Color.Black
        Me.lblShidatoriKakaku.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShidatoriKakaku.Height = 0.16!
        Me.lblShidatoriKakaku.HyperLink = Nothing
        Me.lblShidatoriKakaku.Left = 1.5!
        Me.lblShidatoriKakaku.Name = "lblShidatoriKakaku"
        Me.lblShidatoriKakaku.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblShidatoriKakaku.Text = "lblShidatoriKakaku"
        Me.lblShidatoriKakaku.Top = 8.50333!
        Me.lblShidatoriKakaku.Width = 1.1!
        '
        'lblShitadoriTotal
        '
        Me.lblShitadoriTotal.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShitadoriTotal.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriTotal.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShitadoriTotal.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriTotal.Border.RightColor = System.Drawing.Color.Black
        Me.lblShitadoriTotal.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriTotal.Border.TopColor = System.Drawing.Color.Black
        Me.lblShitadoriTotal.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriTotal.Height = 0.16!
        Me.lblShitadoriTotal.HyperLink = Nothing
        Me.lblShitadoriTotal.Left = 1.5!
        Me.lblShitadoriTotal.Name = "lblShitadoriTotal"
        Me.lblShitadoriTotal.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblShitadoriTotal.Text = "lblShitadoriTotal"
        Me.lblShitadoriTotal.Top = 8.83666!
        Me.lblShitadoriTotal.Width = 1.1!
        '
        'lblGenkin
        '
        Me.lblGenkin.Border.BottomColor = System.Drawing.Color.Black
        Me.lblGenkin.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblGenkin.Border.LeftColor = System.Drawing.Color.Black
        Me.lblGenkin.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblGenkin.Border.RightColor = System.Drawing.Color.Black
        Me.lblGenkin.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblGenkin.Border.TopColor = System.Drawing.Color.Black
        Me.lblGenkin.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblGenkin.Height = 0.16!
        Me.lblGenkin.HyperLink = Nothing
        Me.lblGenkin.Left = 1.5!
        Me.lblGenkin.Name = "lblGenkin"
        Me.lblGenkin.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblGenkin.Text = "lblGenkin"
        Me.lblGenkin.Top = 9.003333!
        Me.lblGenkin.Width = 1.1!
        '
        'lblHikazeiYobiM1
        '
        Me.lblHikazeiYobiM1.Border.BottomColor = System.Drawing.Color.Black
        Me.lblHikazeiYobiM1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHikazeiYobiM1.Border.LeftColor = System.Drawing.Color.Black
        Me.lblHikazeiYobiM1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHikazeiYobiM1.Border.RightColor = System.Drawing.Color.Black
        Me.lblHikazeiYobiM1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHikazeiYobiM1.Border.TopColor = System.Drawing.Color.Black
        Me.lblHikazeiYobiM1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHikazeiYobiM1.Height = 0.16!
        Me.lblHikazeiYobiM1.HyperLink = Nothing
        Me.lblHikazeiYobiM1.Left = 1.5!
        Me.lblHikazeiYobiM1.Name = "lblHikazeiYobiM1"
        Me.lblHikazeiYobiM1.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblHikazeiYobiM1.Text = "lblHikazeiYobiM"
        Me.lblHikazeiYobiM1.Top = 7.17!
        Me.lblHikazeiYobiM1.Width = 1.1!
        '
        'lblHikazeiYobiM2
        '
        Me.lblHikazeiYobiM2.Border.BottomColor = System.Drawing.Color.Black
        Me.lblHikazeiYobiM2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHikazeiYobiM2.Border.LeftColor = System.Drawing.Color.Black
        Me.lblHikazeiYobiM2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHikazeiYobiM2.Border.RightColor = System.Drawing.Color.Black
        Me.lblHikazeiYobiM2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHikazeiYobiM2.Border.TopColor = System.Drawing.Color.Black
        Me.lblHikazeiYobiM2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHikazeiYobiM2.Height = 0.16!
        Me.lblHikazeiYobiM2.HyperLink = Nothing
        Me.lblHikazeiYobiM2.Left = 1.5!
        Me.lblHikazeiYobiM2.Name = "lblHikazeiYobiM2"
        Me.lblHikazeiYobiM2.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblHikazeiYobiM2.Text = "lblHikazeiYobiM2"
        Me.lblHikazeiYobiM2.Top = 7.33666!
        Me.lblHikazeiYobiM2.Width = 1.1!
        '
        'lblHikazeiYobiNm1
        '
        Me.lblHikazeiYobiNm1.Border.BottomColor = System.Drawing.Color.Black
        Me.lblHikazeiYobiNm1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHikazeiYobiNm1.Border.LeftColor = System.Drawing.Color.Black
        Me.lblHikazeiYobiNm1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHikazeiYobiNm1.Border.RightColor = System.Drawing.Color.Black
        Me.lblHikazeiYobiNm1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHikazeiYobiNm1.Border.TopColor = System.Drawing.Color.Black
        Me.lblHikazeiYobiNm1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHikazeiYobiNm1.Height = 0.16!
        Me.lblHikazeiYobiNm1.HyperLink = Nothing
        Me.lblHikazeiYobiNm1.Left = 0.39!
        Me.lblHikazeiYobiNm1.Name = "lblHikazeiYobiNm1"
        Me.lblHikazeiYobiNm1.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblHikazeiYobiNm1.Text = "lblHikazeiYobiNm1"
        Me.lblHikazeiYobiNm1.Top = 7.17!
        Me.lblHikazeiYobiNm1.Width = 1.2!
        '
        'lblHikazeiYobiNm2
        '
        Me.lblHikazeiYobiNm2.Border.BottomColor = System.Drawing.Color.Black
        Me.lblHikazeiYobiNm2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHikazeiYobiNm2.Border.LeftColor = System.Drawing.Color.Black
        Me.lblHikazeiYobiNm2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHikazeiYobiNm2.Border.RightColor = System.Drawing.Color.Black
        Me.lblHikazeiYobiNm2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHikazeiYobiNm2.Border.TopColor = System.Drawing.Color.Black
        Me.lblHikazeiYobiNm2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHikazeiYobiNm2.Height = 0.16!
        Me.lblHikazeiYobiNm2.HyperLink = Nothing
        Me.lblHikazeiYobiNm2.Left = 0.39!
        Me.lblHikazeiYobiNm2.Name = "lblHikazeiYobiNm2"
        Me.lblHikazeiYobiNm2.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblHikazeiYobiNm2.Text = "lblHikazeiYobiNm2"
        Me.lblHikazeiYobiNm2.Top = 7.33666!
        Me.lblHikazeiYobiNm2.Width = 1.2!
        '
        'lblHikazeiYobiNm3
        '
        Me.lblHikazeiYobiNm3.Border.BottomColor = System.Drawing.Color.Black
        Me.lblHikazeiYobiNm3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHikazeiYobiNm3.Border.LeftColor = System.Drawing.Color.Black
        Me.lblHikazeiYobiNm3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHikazeiYobiNm3.Border.RightColor = System.Drawing.Color.Black
        Me.lblHikazeiYobiNm3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHikazeiYobiNm3.Border.TopColor = System.Drawing.Color.Black
        Me.lblHikazeiYobiNm3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHikazeiYobiNm3.Height = 0.16!
        Me.lblHikazeiYobiNm3.HyperLink = Nothing
        Me.lblHikazeiYobiNm3.Left = 0.39!
        Me.lblHikazeiYobiNm3.Name = "lblHikazeiYobiNm3"
        Me.lblHikazeiYobiNm3.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblHikazeiYobiNm3.Text = "lblHikazeiYobiNm3"
        Me.lblHikazeiYobiNm3.Top = 7.503333!
        Me.lblHikazeiYobiNm3.Width = 1.2!
        '
        'lblHikazeiYobiM3
        '
        Me.lblHikazeiYobiM3.Border.BottomColor = System.Drawing.Color.Black
        Me.lblHikazeiYobiM3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHikazeiYobiM3.Border.LeftColor = System.Drawing.Color.Black
        Me.lblHikazeiYobiM3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHikazeiYobiM3.Border.RightColor = System.Drawing.Color.Black
        Me.lblHikazeiYobiM3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHikazeiYobiM3.Border.TopColor = System.Drawing.Color.Black
        Me.lblHikazeiYobiM3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHikazeiYobiM3.Height = 0.16!
        Me.lblHikazeiYobiM3.HyperLink = Nothing
        Me.lblHikazeiYobiM3.Left = 1.5!
        Me.lblHikazeiYobiM3.Name = "lblHikazeiYobiM3"
        Me.lblHikazeiYobiM3.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblHikazeiYobiM3.Text = "lblHikazeiYobiM3"
        Me.lblHikazeiYobiM3.Top = 7.503333!
        Me.lblHikazeiYobiM3.Width = 1.1!
        '
        'lblHikazeiYobiM4
        '
        Me.lblHikazeiYobiM4.Border.BottomColor = System.Drawing.Color.Black
        Me.lblHikazeiYobiM4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHikazeiYobiM4.Border.LeftColor = System.Drawing.Color.Black
        Me.lblHikazeiYobiM4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHikazeiYobiM4.Border.RightColor = System.Drawing.Color.Black
        Me.lblHikazeiYobiM4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHikazeiYobiM4.Border.TopColor = System.Drawing.Color.Black
        Me.lblHikazeiYobiM4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHikazeiYobiM4.Height = 0.16!
        Me.lblHikazeiYobiM4.HyperLink = Nothing
        Me.lblHikazeiYobiM4.Left = 1.5!
        Me.lblHikazeiYobiM4.Name = "lblHikazeiYobiM4"
        Me.lblHikazeiYobiM4.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblHikazeiYobiM4.Text = "lblHikazeiYobiM4"
        Me.lblHikazeiYobiM4.Top = 7.67!
        Me.lblHikazeiYobiM4.Width = 1.1!
        '
        'lblHikazeiYobiNm4
        '
        Me.lblHikazeiYobiNm4.Border.BottomColor = System.Drawing.Color.Black
        Me.lblHikazeiYobiNm4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHikazeiYobiNm4.Border.LeftColor = System.Drawing.Color.Black
        Me.lblHikazeiYobiNm4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHikazeiYobiNm4.Border.RightColor = System.Drawing.Color.Black
        Me.lblHikazeiYobiNm4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHikazeiYobiNm4.Border.TopColor = System.Drawing.Color.Black
        Me.lblHikazeiYobiNm4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHikazeiYobiNm4.Height = 0.16!
        Me.lblHikazeiYobiNm4.HyperLink = Nothing
        Me.lblHikazeiYobiNm4.Left = 0.39!
        Me.lblHikazeiYobiNm4.Name = "lblHikazeiYobiNm4"
        Me.lblHikazeiYobiNm4.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblHikazeiYobiNm4.Text = "lblHikazeiYobiNm4"
        Me.lblHikazeiYobiNm4.Top = 7.67!
        Me.lblHikazeiYobiNm4.Width = 1.2!
        '
        'lblSonotaTotal
        '
        Me.lblSonotaTotal.Border.BottomColor = System.Drawing.Color.Black
        Me.lblSonotaTotal.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSonotaTotal.Border.LeftColor = System.Drawing.Color.Black
        Me.lblSonotaTotal.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSonotaTotal.Border.RightColor = System.Drawing.Color.Black
        Me.lblSonotaTotal.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSonotaTotal.Border.TopColor = System.Drawing.Color.Black
        Me.lblSonotaTotal.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSonotaTotal.Height = 0.16!
        Me.lblSonotaTotal.HyperLink = Nothing
        Me.lblSonotaTotal.Left = 1.5!
        Me.lblSonotaTotal.Name = "lblSonotaTotal"
        Me.lblSonotaTotal.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblSonotaTotal.Text = "lblSonotaTotal"
        Me.lblSonotaTotal.Top = 7.83666!
        Me.lblSonotaTotal.Width = 1.1!
        '
        'lblShokeihiTotal
        '
        Me.lblShokeihiTotal.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShokeihiTotal.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShokeihiTotal.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShokeihiTotal.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShokeihiTotal.Border.RightColor = System.Drawing.Color.Black
        Me.lblShokeihiTotal.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShokeihiTotal.Border.TopColor = System.Drawing.Color.Black
        Me.lblShokeihiTotal.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShokeihiTotal.Height = 0.16!
        Me.lblShokeihiTotal.HyperLink = Nothing
        Me.lblShokeihiTotal.Left = 1.5!
        Me.lblShokeihiTotal.Name = "lblShokeihiTotal"
        Me.lblShokeihiTotal.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblShokeihiTotal.Text = "lblShokeihiTotal"
        Me.lblShokeihiTotal.Top = 8.00333!
        Me.lblShokeihiTotal.Width = 1.1!
        '
        'lblShohizeiTotal
        '
        Me.lblShohizeiTotal.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShohizeiTotal.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShohizeiTotal.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShohizeiTotal.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShohizeiTotal.Border.RightColor = System.Drawing.Color.Black
        Me.lblShohizeiTotal.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShohizeiTotal.Border.TopColor = System.Drawing.Color.Black
        Me.lblShohizeiTotal.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShohizeiTotal.Height = 0.16!
        Me.lblShohizeiTotal.HyperLink = Nothing
        Me.lblShohizeiTotal.Left = 1.5!
        Me.lblShohizeiTotal.Name = "lblShohizeiTotal"
        Me.lblShohizeiTotal.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblShohizeiTotal.Text = "lblShohizeiTotal"
        Me.lblShohizeiTotal.Top = 8.17!
        Me.lblShohizeiTotal.Width = 1.1!
        '
        'lblGenkinHanbaiKakaku
        '
        Me.lblGenkinHanbaiKakaku.Border.BottomColor = System.Drawing.Color.Black
        Me.lblGenkinHanbaiKakaku.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblGenkinHanbaiKakaku.Border.LeftColor = System.Drawing.Color.Black
        Me.lblGenkinHanbaiKakaku.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblGenkinHanbaiKakaku.Border.RightColor = System.Drawing.Color.Black
        Me.lblGenkinHanbaiKakaku.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblGenkinHanbaiKakaku.Border.TopColor = System.Drawing.Color.Black
        Me.lblGenkinHanbaiKakaku.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblGenkinHanbaiKakaku.Height = 0.16!
        Me.lblGenkinHanbaiKakaku.HyperLink = Nothing
        Me.lblGenkinHanbaiKakaku.Left = 1.5!
        Me.lblGenkinHanbaiKakaku.Name = "lblGenkinHanbaiKakaku"
        Me.lblGenkinHanbaiKakaku.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblGenkinHanbaiKakaku.Text = "lblGenkinHanbaiKakaku"
        Me.lblGenkinHanbaiKakaku.Top = 8.336666!
        Me.lblGenkinHanbaiKakaku.Width = 1.1!
        '
        'lblShitadoriZansaiGaku
        '
        Me.lblShitadoriZansaiGaku.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShitadoriZansaiGaku.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriZansaiGaku.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShitadoriZansaiGaku.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriZansaiGaku.Border.RightColor = System.Drawing.Color.Black
        Me.lblShitadoriZansaiGaku.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriZansaiGaku.Border.TopColor = System.Drawing.Color.Black
        Me.lblShitadoriZansaiGaku.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriZansaiGaku.Height = 0.16!
        Me.lblShitadoriZansaiGaku.HyperLink = Nothing
        Me.lblShitadoriZansaiGaku.Left = 1.5!
        Me.lblShitadoriZansaiGaku.Name = "lblShitadoriZansaiGaku"
        Me.lblShitadoriZansaiGaku.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblShitadoriZansaiGaku.Text = "lblShitadoriZansaiGaku"
        Me.lblShitadoriZansaiGaku.Top = 8.67!
        Me.lblShitadoriZansaiGaku.Width = 1.1!
        '
        'lblShitadoriZei
        '
        Me.lblShitadoriZei.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShitadoriZei.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriZei.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShitadoriZei.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriZei.Border.RightColor = System.Drawing.Color.Black
        Me.lblShitadoriZei.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriZei.Border.TopColor = System.Drawing.Color.Black
        Me.lblShitadoriZei.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriZei.Height = 0.16!
        Me.lblShitadoriZei.HyperLink = Nothing
        Me.lblShitadoriZei.Left = 2.7!
        Me.lblShitadoriZei.Name = "lblShitadoriZei"
        Me.lblShitadoriZei.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblShitadoriZei.Text = "lblShitadoriZei"
        Me.lblShitadoriZei.Top = 8.83666!
        Me.lblShitadoriZei.Width = 0.9!
        '
        'lblMoushikomikin
        '
        Me.lblMoushikomikin.Border.BottomColor = System.Drawing.Color.Black
        Me.lblMoushikomikin.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblMoushikomikin.Border.LeftColor = System.Drawing.Color.Black
        Me.lblMoushikomikin.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblMoushikomikin.Border.RightColor = System.Drawing.Color.Black
        Me.lblMoushikomikin.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblMoushikomikin.Border.TopColor = System.Drawing.Color.Black
        Me.lblMoushikomikin.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblMoushikomikin.Height = 0.16!
        Me.lblMoushikomikin.HyperLink = Nothing
        Me.lblMoushikomikin.Left = 1.5!
        Me.lblMoushikomikin.Name = "lblMoushikomikin"
        Me.lblMoushikomikin.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblMoushikomikin.Text = "lblMoushikomikin"
        Me.lblMoushikomikin.Top = 9.17!
        Me.lblMoushikomikin.Width = 1.1!
        '
        'lbbShitadorisha
        '
        Me.lbbShitadorisha.Border.BottomColor = System.Drawing.Color.Black
        Me.lbbShitadorisha.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lbbShitadorisha.Border.LeftColor = System.Drawing.Color.Black
        Me.lbbShitadorisha.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lbbShitadorisha.Border.RightColor = System.Drawing.Color.Black
        Me.lbbShitadorisha.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lbbShitadorisha.Border.TopColor = System.Drawing.Color.Black
        Me.lbbShitadorisha.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lbbShitadorisha.Height = 0.16!
        Me.lbbShitadorisha.HyperLink = Nothing
        Me.lbbShitadorisha.Left = 1.5!
        Me.lbbShitadorisha.Name = "lbbShitadorisha"
        Me.lbbShitadorisha.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lbbShitadorisha.Text = "lbbShitadorisha"
        Me.lbbShitadorisha.Top = 9.336666!
        Me.lbbShitadorisha.Width = 1.1!
        '
        'lblAtamakin
        '
        Me.lblAtamakin.Border.BottomColor = System.Drawing.Color.Black
        Me.lblAtamakin.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtamakin.Border.LeftColor = System.Drawing.Color.Black
        Me.lblAtamakin.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtamakin.Border.RightColor = System.Drawing.Color.Black
        Me.lblAtamakin.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtamakin.Border.TopColor = System.Drawing.Color.Black
        Me.lblAtamakin.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtamakin.Height = 0.16!
        Me.lblAtamakin.HyperLink = Nothing
        Me.lblAtamakin.Left = 1.5!
        Me.lblAtamakin.Name = "lblAtamakin"
        Me.lblAtamakin.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblAtamakin.Text = "lblAtamakin"
        Me.lblAtamakin.Top = 9.503333!
        Me.lblAtamakin.Width = 1.1!
        '
        'lblKappuGankin
        '
        Me.lblKappuGankin.Border.BottomColor = System.Drawing.Color.Black
        Me.lblKappuGankin.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuGankin.Border.LeftColor = System.Drawing.Color.Black
        Me.lblKappuGankin.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuGankin.Border.RightColor = System.Drawing.Color.Black
        Me.lblKappuGankin.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuGankin.Border.TopColor = System.Drawing.Color.Black
        Me.lblKappuGankin.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuGankin.Height = 0.16!
        Me.lblKappuGankin.HyperLink = Nothing
        Me.lblKappuGankin.Left = 1.5!
        Me.lblKappuGankin.Name = "lblKappuGankin"
        Me.lblKappuGankin.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblKappuGankin.Text = "lblKappuGankin"
        Me.lblKappuGankin.Top = 9.67!
        Me.lblKappuGankin.Width = 1.1!
        '
        'lblShiharaiGokeikin
        '
        Me.lblShiharaiGokeikin.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShiharaiGokeikin.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShiharaiGokeikin.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShiharaiGokeikin.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShiharaiGokeikin.Border.RightColor = System.Drawing.Color.Black
        Me.lblShiharaiGokeikin.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShiharaiGokeikin.Border.TopColor = System.Drawing.Color.Black
        Me.lblShiharaiGokeikin.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShiharaiGokeikin.Height = 0.16!
        Me.lblShiharaiGokeikin.HyperLink = Nothing
        Me.lblShiharaiGokeikin.Left = 1.3!
        Me.lblShiharaiGokeikin.Name = "lblShiharaiGokeikin"
        Me.lblShiharaiGokeikin.Style = "text-align: right; font-weight: bold; font-size: 9pt; font-family: ＭＳ Ｐ明朝; ver" & _
            "tical-align: middle; "
        Me.lblShiharaiGokeikin.Text = "ShiharaiG"
        Me.lblShiharaiGokeikin.Top = 9.835!
        Me.lblShiharaiGokeikin.Width = 1.3!
        '
        'lblSagaku
        '
        Me.lblSagaku.Border.BottomColor = System.Drawing.Color.Black
        Me.lblSagaku.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSagaku.Border.LeftColor = System.Drawing.Color.Black
        Me.lblSagaku.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSagaku.Border.RightColor = System.Drawing.Color.Black
        Me.lblSagaku.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSagaku.Border.TopColor = System.Drawing.Color.Black
        Me.lblSagaku.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSagaku.Height = 0.234!
        Me.lblSagaku.HyperLink = Nothing
        Me.lblSagaku.Left = 0.2!
        Me.lblSagaku.Name = "lblSagaku"
        Me.lblSagaku.Style = "text-align: left; font-weight: normal; font-size: 9pt; font-family: ＭＳ 明朝; verti" & _
            "cal-align: middle; "
        Me.lblSagaku.Text = "lblSagaku"
        Me.lblSagaku.Top = 10.00333!
        Me.lblSagaku.Width = 2.5!
        '
        'lblShitadoriSateigaku
        '
        Me.lblShitadoriSateigaku.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShitadoriSateigaku.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriSateigaku.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShitadoriSateigaku.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriSateigaku.Border.RightColor = System.Drawing.Color.Black
        Me.lblShitadoriSateigaku.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriSateigaku.Border.TopColor = System.Drawing.Color.Black
        Me.lblShitadoriSateigaku.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriSateigaku.Height = 0.16!
        Me.lblShitadoriSateigaku.HyperLink = Nothing
        Me.lblShitadoriSateigaku.Left = 4.39!
        Me.lblShitadoriSateigaku.Name = "lblShitadoriSateigaku"
        Me.lblShitadoriSateigaku.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblShitadoriSateigaku.Text = "lblShitadoriSateigaku"
        Me.lblShitadoriSateigaku.Top = 7.17!
        Me.lblShitadoriSateigaku.Width = 1.4!
        '
        'lblShitadoriShoyusha
        '
        Me.lblShitadoriShoyusha.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShitadoriShoyusha.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriShoyusha.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShitadoriShoyusha.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriShoyusha.Border.RightColor = System.Drawing.Color.Black
        Me.lblShitadoriShoyusha.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriShoyusha.Border.TopColor = System.Drawing.Color.Black
        Me.lblShitadoriShoyusha.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriShoyusha.Height = 0.16!
        Me.lblShitadoriShoyusha.HyperLink = Nothing
        Me.lblShitadoriShoyusha.Left = 4.39!
        Me.lblShitadoriShoyusha.Name = "lblShitadoriShoyusha"
        Me.lblShitadoriShoyusha.Style = "text-align: left; font-size: 6pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblShitadoriShoyusha.Text = "123456789012345678901234567890"
        Me.lblShitadoriShoyusha.Top = 7.3366!
        Me.lblShitadoriShoyusha.Width = 1.5!
        '
        'lblShitadoriSateibi
        '
        Me.lblShitadoriSateibi.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShitadoriSateibi.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriSateibi.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShitadoriSateibi.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriSateibi.Border.RightColor = System.Drawing.Color.Black
        Me.lblShitadoriSateibi.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriSateibi.Border.TopColor = System.Drawing.Color.Black
        Me.lblShitadoriSateibi.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriSateibi.Height = 0.16!
        Me.lblShitadoriSateibi.HyperLink = Nothing
        Me.lblShitadoriSateibi.Left = 6.31!
        Me.lblShitadoriSateibi.Name = "lblShitadoriSateibi"
        Me.lblShitadoriSateibi.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblShitadoriSateibi.Text = "lblShitadoriSateibi"
        Me.lblShitadoriSateibi.Top = 7.17!
        Me.lblShitadoriSateibi.Width = 1.34!
        '
        'lblShiyousha
        '
        Me.lblShiyousha.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShiyousha.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShiyousha.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShiyousha.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShiyousha.Border.RightColor = System.Drawing.Color.Black
        Me.lblShiyousha.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShiyousha.Border.TopColor = System.Drawing.Color.Black
        Me.lblShiyousha.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShiyousha.Height = 0.16!
        Me.lblShiyousha.HyperLink = Nothing
        Me.lblShiyousha.Left = 6.21!
        Me.lblShiyousha.Name = "lblShiyousha"
        Me.lblShiyousha.Style = "text-align: left; font-size: 6pt; font-family: ＭＳ 明朝; vertical-align: middle; "
    End Sub

#End Region
End Class
