Partial Public Class Rpt_OrdHakushi1
    Inherits DataDynamics.ActiveReports.ActiveReport3

    'メモ: 以下のプロシージャは ActiveReports デザイナで必要です。
    'ActiveReports デザイナを使用して変更できます。
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart11()
        Me.lblAzukariSitadori.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAzukariSitadori.Height = 0.15!
        Me.lblAzukariSitadori.HyperLink = Nothing
        Me.lblAzukariSitadori.Left = 1.5!
        Me.lblAzukariSitadori.Name = "lblAzukariSitadori"
        Me.lblAzukariSitadori.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: midd" & _
            "le; "
        Me.lblAzukariSitadori.Text = "lblAzukariSitadori"
        Me.lblAzukariSitadori.Top = 6.15!
        Me.lblAzukariSitadori.Width = 1.05!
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
        Me.lblHikazeiYobiM1.Height = 0.15!
        Me.lblHikazeiYobiM1.HyperLink = Nothing
        Me.lblHikazeiYobiM1.Left = 1.5!
        Me.lblHikazeiYobiM1.Name = "lblHikazeiYobiM1"
        Me.lblHikazeiYobiM1.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: midd" & _
            "le; "
        Me.lblHikazeiYobiM1.Text = "lblHikazeiYobiM"
        Me.lblHikazeiYobiM1.Top = 6.3!
        Me.lblHikazeiYobiM1.Width = 1.05!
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
        Me.lblHikazeiYobiM2.Height = 0.15!
        Me.lblHikazeiYobiM2.HyperLink = Nothing
        Me.lblHikazeiYobiM2.Left = 1.5!
        Me.lblHikazeiYobiM2.Name = "lblHikazeiYobiM2"
        Me.lblHikazeiYobiM2.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: midd" & _
            "le; "
        Me.lblHikazeiYobiM2.Text = "lblHikazeiYobiM2"
        Me.lblHikazeiYobiM2.Top = 6.45!
        Me.lblHikazeiYobiM2.Width = 1.05!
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
        Me.lblHikazeiYobiNm1.Height = 0.15!
        Me.lblHikazeiYobiNm1.HyperLink = Nothing
        Me.lblHikazeiYobiNm1.Left = 0.35!
        Me.lblHikazeiYobiNm1.Name = "lblHikazeiYobiNm1"
        Me.lblHikazeiYobiNm1.Style = "text-align: left; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: midd" & _
            "le; "
        Me.lblHikazeiYobiNm1.Text = "lblHikazeiYobiNm1"
        Me.lblHikazeiYobiNm1.Top = 6.3!
        Me.lblHikazeiYobiNm1.Width = 1.15!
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
        Me.lblHikazeiYobiNm2.Height = 0.15!
        Me.lblHikazeiYobiNm2.HyperLink = Nothing
        Me.lblHikazeiYobiNm2.Left = 0.35!
        Me.lblHikazeiYobiNm2.Name = "lblHikazeiYobiNm2"
        Me.lblHikazeiYobiNm2.Style = "text-align: left; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: midd" & _
            "le; "
        Me.lblHikazeiYobiNm2.Text = "lblHikazeiYobiNm2"
        Me.lblHikazeiYobiNm2.Top = 6.45!
        Me.lblHikazeiYobiNm2.Width = 1.15!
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
        Me.lblHikazeiYobiNm3.Height = 0.15!
        Me.lblHikazeiYobiNm3.HyperLink = Nothing
        Me.lblHikazeiYobiNm3.Left = 0.35!
        Me.lblHikazeiYobiNm3.Name = "lblHikazeiYobiNm3"
        Me.lblHikazeiYobiNm3.Style = "text-align: left; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: midd" & _
            "le; "
        Me.lblHikazeiYobiNm3.Text = "lblHikazeiYobiNm3"
        Me.lblHikazeiYobiNm3.Top = 6.6!
        Me.lblHikazeiYobiNm3.Width = 1.15!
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
        Me.lblHikazeiYobiM3.Height = 0.15!
        Me.lblHikazeiYobiM3.HyperLink = Nothing
        Me.lblHikazeiYobiM3.Left = 1.5!
        Me.lblHikazeiYobiM3.Name = "lblHikazeiYobiM3"
        Me.lblHikazeiYobiM3.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: midd" & _
            "le; "
        Me.lblHikazeiYobiM3.Text = "lblHikazeiYobiM3"
        Me.lblHikazeiYobiM3.Top = 6.6!
        Me.lblHikazeiYobiM3.Width = 1.05!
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
        Me.lblHikazeiYobiM4.Height = 0.15!
        Me.lblHikazeiYobiM4.HyperLink = Nothing
        Me.lblHikazeiYobiM4.Left = 1.5!
        Me.lblHikazeiYobiM4.Name = "lblHikazeiYobiM4"
        Me.lblHikazeiYobiM4.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: midd" & _
            "le; "
        Me.lblHikazeiYobiM4.Text = "lblHikazeiYobiM4"
        Me.lblHikazeiYobiM4.Top = 6.75!
        Me.lblHikazeiYobiM4.Width = 1.05!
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
        Me.lblHikazeiYobiNm4.Height = 0.15!
        Me.lblHikazeiYobiNm4.HyperLink = Nothing
        Me.lblHikazeiYobiNm4.Left = 0.35!
        Me.lblHikazeiYobiNm4.Name = "lblHikazeiYobiNm4"
        Me.lblHikazeiYobiNm4.Style = "text-align: left; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: midd" & _
            "le; "
        Me.lblHikazeiYobiNm4.Text = "lblHikazeiYobiNm4"
        Me.lblHikazeiYobiNm4.Top = 6.75!
        Me.lblHikazeiYobiNm4.Width = 1.15!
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
        Me.lblSonotaTotal.Height = 0.15!
        Me.lblSonotaTotal.HyperLink = Nothing
        Me.lblSonotaTotal.Left = 1.5!
        Me.lblSonotaTotal.Name = "lblSonotaTotal"
        Me.lblSonotaTotal.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: midd" & _
            "le; "
        Me.lblSonotaTotal.Text = "lblSonotaTotal"
        Me.lblSonotaTotal.Top = 6.9!
        Me.lblSonotaTotal.Width = 1.05!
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
        Me.lblShokeihiTotal.Height = 0.15!
        Me.lblShokeihiTotal.HyperLink = Nothing
        Me.lblShokeihiTotal.Left = 1.5!
        Me.lblShokeihiTotal.Name = "lblShokeihiTotal"
        Me.lblShokeihiTotal.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: midd" & _
            "le; "
        Me.lblShokeihiTotal.Text = "lblShokeihiTotal"
        Me.lblShokeihiTotal.Top = 7.05!
        Me.lblShokeihiTotal.Width = 1.05!
        '
        'lblTaxInfo4
        '
        Me.lblTaxInfo4.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTaxInfo4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTaxInfo4.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTaxInfo4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTaxInfo4.Border.RightColor = System.Drawing.Color.Black
        Me.lblTaxInfo4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTaxInfo4.Border.TopColor = System.Drawing.Color.Black
        Me.lblTaxInfo4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTaxInfo4.Height = 0.15!
        Me.lblTaxInfo4.HyperLink = Nothing
        Me.lblTaxInfo4.Left = 0!
        Me.lblTaxInfo4.Name = "lblTaxInfo4"
        Me.lblTaxInfo4.Style = "color: Black; text-align: center; font-size: 8pt; font-family: ＭＳ ゴシック; verti" & _
            "cal-align: middle; "
        Me.lblTaxInfo4.Text = "消 費 税 等 合 計　(C)"
        Me.lblTaxInfo4.Top = 7.2!
        Me.lblTaxInfo4.Width = 1.5!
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
        Me.lblShohizeiTotal.Height = 0.15!
        Me.lblShohizeiTotal.HyperLink = Nothing
        Me.lblShohizeiTotal.Left = 1.5!
        Me.lblShohizeiTotal.Name = "lblShohizeiTotal"
        Me.lblShohizeiTotal.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: midd" & _
            "le; "
        Me.lblShohizeiTotal.Text = "lblShohizeiTotal"
        Me.lblShohizeiTotal.Top = 7.2!
        Me.lblShohizeiTotal.Width = 1.05!
        '
        'Label117
        '
        Me.Label117.Border.BottomColor = System.Drawing.Color.Black
        Me.Label117.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label117.Border.LeftColor = System.Drawing.Color.Black
        Me.Label117.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label117.Border.RightColor = System.Drawing.Color.Black
        Me.Label117.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label117.Border.TopColor = System.Drawing.Color.Black
        Me.Label117.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label117.Height = 0.15!
        Me.Label117.HyperLink = Nothing
        Me.Label117.Left = 2.6!
        Me.Label117.Name = "Label117"
        Me.Label117.Style = "text-align: center; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: midd" & _
            "le; "
        Me.Label117.Text = "① + ② - ③"
        Me.Label117.Top = 7.2!
        Me.Label117.Width = 0.9!
        '
        'Label118
        '
        Me.Label118.Border.BottomColor = System.Drawing.Color.Black
        Me.Label118.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label118.Border.LeftColor = System.Drawing.Color.Black
        Me.Label118.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label118.Border.RightColor = System.Drawing.Color.Black
        Me.Label118.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label118.Border.TopColor = System.Drawing.Color.Black
        Me.Label118.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label118.Height = 0.25!
        Me.Label118.HyperLink = Nothing
        Me.Label118.Left = 0!
        Me.Label118.Name = "Label118"
        Me.Label118.Style = "color: Black; text-align: center; font-size: 12pt; font-family: ＭＳ ゴシック; vert" & _
            "ical-align: middle; "
        Me.Label118.Text = "現金販売価格(D)"
        Me.Label118.Top = 7.35!
        Me.Label118.Width = 1.5!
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
        Me.lblGenkinHanbaiKakaku.Height = 0.25!
        Me.lblGenkinHanbaiKakaku.HyperLink = Nothing
        Me.lblGenkinHanbaiKakaku.Left = 1.5!
        Me.lblGenkinHanbaiKakaku.Name = "lblGenkinHanbaiKakaku"
        Me.lblGenkinHanbaiKakaku.Style = "text-align: right; font-size: 12pt; font-family: ＭＳ ゴシック; vertical-align: mid" & _
            "dle; "
        Me.lblGenkinHanbaiKakaku.Text = "lblGenkinHanbaiKakaku"
        Me.lblGenkinHanbaiKakaku.Top = 7.35!
        Me.lblGenkinHanbaiKakaku.Width = 1.05!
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
        Me.lblGenkinInfo.Height = 0.25!
        Me.lblGenkinInfo.HyperLink = Nothing
        Me.lblGenkinInfo.Left = 2.6!
        Me.lblGenkinInfo.Name = "lblGenkinInfo"
        Me.lblGenkinInfo.Style = "text-align: center; font-size: 8pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblGenkinInfo.Text = "(A) + (B) +(C)"
        Me.lblGenkinInfo.Top = 7.35!
        Me.lblGenkinInfo.Width = 0.9!
        '
        'Label119
        '
        Me.Label119.Border.BottomColor = System.Drawing.Color.Black
        Me.Label119.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label119.Border.LeftColor = System.Drawing.Color.Black
        Me.Label119.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label119.Border.RightColor = System.Drawing.Color.Black
        Me.Label119.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label119.Border.TopColor = System.Drawing.Color.Black
        Me.Label119.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label119.Height = 0.15!
        Me.Label119.HyperLink = Nothing
        Me.Label119.Left = 2.6!
        Me.Label119.Name = "Label119"
        Me.Label119.Style = "text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; vertical-align: midd" & _
            "le; "
        Me.Label119.Text = "(ﾊ､ﾆ)を含みます"
        Me.Label119.Top = 7.6!
        Me.Label119.Width = 0.9!
        '
        'Label107
        '
        Me.Label107.Border.BottomColor = System.Drawing.Color.Black
        Me.Label107.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label107.Border.LeftColor = System.Drawing.Color.Black
        Me.Label107.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label107.Border.RightColor = System.Drawing.Color.Black
        Me.Label107.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label107.Border.TopColor = System.Drawing.Color.Black
        Me.Label107.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label107.Height = 0.25!
        Me.Label107.HyperLink = Nothing
        Me.Label107.Left = 0!
        Me.Label107.Name = "Label107"
        Me.Label107.Style = "color: White; text-align: center; background-color: Gray; font-size: 11pt; font-fa" & _
            "mily: ＭＳ ゴシック; vertical-align: middle; "
        Me.Label107.Text = "支払金合計金額(G)"
        Me.Label107.Top = 8.95!
        Me.Label107.Width = 1.5!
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
        Me.Label41.Height = 0.2625!
        Me.Label41.HyperLink = Nothing
        Me.Label41.Left = 0!
        Me.Label41.Name = "Label41"
        Me.Label41.Style = "color: White; text-align: center; background-color: Gray; font-size: 8pt; font-fami" & _
            "ly: ＭＳ ゴシック; vertical-align: middle; "
        Me.Label41.Text = "本"
        Me.Label41.Top = 2.775!
        Me.Label41.Width = 0.15!
        '
        'lblTaxInfo3
        '
        Me.lblTaxInfo3.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTaxInfo3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTaxInfo3.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTaxInfo3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTaxInfo3.Border.RightColor = System.Drawing.Color.Black
        Me.lblTaxInfo3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTaxInfo3.Border.TopColor = System.Drawing.Color.Black
        Me.lblTaxInfo3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTaxInfo3.Height = 0.15!
        Me.lblTaxInfo3.HyperLink = Nothing
        Me.lblTaxInfo3.Left = 2.6!
        Me.lblTaxInfo3.Name = "lblTaxInfo3"
        Me.lblTaxInfo3.Style = "color: Black; text-align: center; background-color: LightGrey; font-size: 8pt; fon" & _
            "t-family: ＭＳ ゴシック; vertical-align: middle; "
        Me.lblTaxInfo3.Text = "消 費 税 等"
        Me.lblTaxInfo3.Top = 7.9!
        Me.lblTaxInfo3.Width = 0.9!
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
        Me.lblShitadoriZei.Height = 0.15!
        Me.lblShitadoriZei.HyperLink = Nothing
        Me.lblShitadoriZei.Left = 2.75!
        Me.lblShitadoriZei.Name = "lblShitadoriZei"
        Me.lblShitadoriZei.Style = "text-align: right; font-size: 7.5pt; font-family: ＭＳ ゴシック; vertical-align: mi" & _
            "ddle; "
        Me.lblShitadoriZei.Text = "lblShitadoriZei"
        Me.lblShitadoriZei.Top = 8.05!
        Me.lblShitadoriZei.Width = 0.75!
        '
        'Label131
        '
        Me.Label131.Border.BottomColor = System.Drawing.Color.Black
        Me.Label131.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label131.Border.LeftColor = System.Drawing.Color.Black
        Me.Label131.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label131.Border.RightColor = System.Drawing.Color.Black
        Me.Label131.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label131.Border.TopColor = System.Drawing.Color.Black
        Me.Label131.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label131.Height = 0.15!
        Me.Label131.HyperLink = Nothing
        Me.Label131.Left = 0.35!
        Me.Label131.Name = "Label131"
        Me.Label131.Style = "text-align: center; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: midd" & _
            "le; "
        Me.Label131.Text = "現　　　　　金"
        Me.Label131.Top = 8.2!
        Me.Label131.Width = 1.15!
        '
        'Label132
        '
        Me.Label132.Border.BottomColor = System.Drawing.Color.Black
        Me.Label132.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label132.Border.LeftColor = System.Drawing.Color.Black
        Me.Label132.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label132.Border.RightColor = System.Drawing.Color.Black
        Me.Label132.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label132.Border.TopColor = System.Drawing.Color.Black
        Me.Label132.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label132.Height = 0.15!
        Me.Label132.HyperLink = Nothing
        Me.Label132.Left = 0.35!
        Me.Label132.Name = "Label132"
        Me.Label132.Style = "text-align: center; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: midd" & _
            "le; "
        Me.Label132.Text = "申　　込　　金"
        Me.Label132.Top = 8.35!
        Me.Label132.Width = 1.15!
        '
        'Label133
        '
        Me.Label133.Border.BottomColor = System.Drawing.Color.Black
        Me.Label133.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label133.Border.LeftColor = System.Drawing.Color.Black
        Me.Label133.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label133.Border.RightColor = System.Drawing.Color.Black
        Me.Label133.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label133.Border.TopColor = System.Drawing.Color.Black
        Me.Label133.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label133.Height = 0.15!
        Me.Label133.HyperLink = Nothing
        Me.Label133.Left = 0.35!
        Me.Label133.Name = "Label133"
        Me.Label133.Style = "text-align: center; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: midd" & _
            "le; "
        Me.Label133.Text = "下　　取　　車"
        Me.Label133.Top = 8.5!
        Me.Label133.Width = 1.15!
        '
        'Label136
        '
        Me.Label136.Border.BottomColor = System.Drawing.Color.Black
        Me.Label136.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label136.Border.LeftColor = System.Drawing.Color.Black
        Me.Label136.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label136.Border.RightColor = System.Drawing.Color.Black
        Me.Label136.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label136.Border.TopColor = System.Drawing.Color.Black
        Me.Label136.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label136.Height = 0.15!
        Me.Label136.HyperLink = Nothing
        Me.Label136.Left = 0.15!
        Me.Label136.Name = "Label136"
        Me.Label136.Style = "text-align: center; background-color: LightGrey; font-size: 8pt; font-family: ＭＳ " & _
            "ゴシック; vertical-align: middle; "
        Me.Label136.Text = "計"
        Me.Label136.Top = 8.65!
        Me.Label136.Width = 1.35!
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
        Me.lblMoushikomikin.Height = 0.15!
        Me.lblMoushikomikin.HyperLink = Nothing
        Me.lblMoushikomikin.Left = 1.5!
        Me.lblMoushikomikin.Name = "lblMoushikomikin"
        Me.lblMoushikomikin.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: midd" & _
            "le; "
        Me.lblMoushikomikin.Text = "lblMoushikomikin"
        Me.lblMoushikomikin.Top = 8.35!
        Me.lblMoushikomikin.Width = 1.05!
        '
        'Label109
        '
        Me.Label109.Border.BottomColor = System.Drawing.Color.Black
        Me.Label109.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label109.Border.LeftColor = System.Drawing.Color.Black
        Me.Label109.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label109.Border.RightColor = System.Drawing.Color.Black
        Me.Label109.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label109.Border.TopColor = System.Drawing.Color.Black
        Me.Label109.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label109.Height = 0.15!
        Me.Label109.HyperLink = Nothing
        Me.Label109.Left = 0.15!
        Me.Label109.Name = "Label109"
        Me.Label109.Style = "text-align: center; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: midd" & _
            "le; "
        Me.Label109.Text = "割　 賦　 元　 金"
        Me.Label109.Top = 8.8!
        Me.Label109.Width = 1.35!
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
        Me.lblKappuGankin.Height = 0.15!
        Me.lblKappuGankin.HyperLink = Nothing
        Me.lblKappuGankin.Left = 1.5!
        Me.lblKappuGankin.Name = "lblKappuGankin"
        Me.lblKappuGankin.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: midd" & _
            "le; "
        Me.lblKappuGankin.Text = "lblKappuGankin"
        Me.lblKappuGankin.Top = 8.8!
        Me.lblKappuGankin.Width = 1.05!
        '
        'Label137
        '
        Me.Label137.Border.BottomColor = System.Drawing.Color.Black
        Me.Label137.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label137.Border.LeftColor = System.Drawing.Color.Black
        Me.Label137.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label137.Border.RightColor = System.Drawing.Color.Black
        Me.Label137.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label137.Border.TopColor = System.Drawing.Color.Black
        Me.Label137.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label137.Height = 0.15!
        Me.Label137.HyperLink = Nothing
        Me.Label137.Left = 2.6!
        Me.Label137.Name = "Label137"
        Me.Label137.Style = "text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; vertical-align: midd" & _
            "le; "
        Me.Label137.Text = "(E)"
        Me.Label137.Top = 8.5!
        Me.Label137.Width = 0.3!
        '
        'Label138
        '
        Me.Label138.Border.BottomColor = System.Drawing.Color.Black
        Me.Label138.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label138.Border.LeftColor = System.Drawing.Color.Black
        Me.Label138.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label138.Border.RightColor = System.Drawing.Color.Black
        Me.Label138.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label138.Border.TopColor = System.Drawing.Color.Black
        Me.Label138.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label138.Height = 0.15!
        Me.Label138.HyperLink = Nothing
        Me.Label138.Left = 2.6!
        Me.Label138.Name = "Label138"
        Me.Label138.Style = "text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; vertical-align: midd" & _
            "le; "
        Me.Label138.Text = "(F)"
        Me.Label138.Top = 8.8!
        Me.Label138.Width = 0.3!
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
        Me.lblShiharaiGokeikin.Height = 0.25!
        Me.lblShiharaiGokeikin.HyperLink = Nothing
        Me.lblShiharaiGokeikin.Left = 1.5!
        Me.lblShiharaiGokeikin.Name = "lblShiharaiGokeikin"
        Me.lblShiharaiGokeikin.Style = "text-align: right; font-weight: bold; font-size: 15pt; font-family: ＭＳ Ｐ明朝; v" & _
            "ertical-align: middle; "
        Me.lblShiharaiGokeikin.Text = "ShiharaiGoke"
        Me.lblShiharaiGokeikin.Top = 8.95!
        Me.lblShiharaiGokeikin.Width = 1.2!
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
        Me.lblSagaku.Height = 0.18!
        Me.lblSagaku.HyperLink = Nothing
        Me.lblSagaku.Left = 0.1!
        Me.lblSagaku.Name = "lblSagaku"
        Me.lblSagaku.Style = "text-align: left; font-weight: normal; font-size: 9pt; font-family: ＭＳ 明朝; vert" & _
            "ical-align: middle; "
        Me.lblSagaku.Text = "lblSagaku"
        Me.lblSagaku.Top = 9.2!
        Me.lblSagaku.Width = 2.7!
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
        Me.lblBottomBiko1.Height = 0.9!
        Me.lblBottomBiko1.HyperLink = Nothing
        Me.lblBottomBiko1.Left = 0.1875!
        Me.lblBottomBiko1.Name = "lblBottomBiko1"
        Me.lblBottomBiko1.Style = "text-align: left; font-weight: normal; font-size: 9pt; font-family: ＭＳ Ｐ明朝; ve" & _
            "rtical-align: top; "
        Me.lblBottomBiko1.Text = "lblBottomBiko1"
        Me.lblBottomBiko1.Top = 9.79!
        Me.lblBottomBiko1.Width = 7.0!
        '
        'Label139
        '
        Me.Label139.Border.BottomColor = System.Drawing.Color.Black
        Me.Label139.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label139.Border.LeftColor = System.Drawing.Color.Black
        Me.Label139.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label139.Border.RightColor = System.Drawing.Color.Black
        Me.Label139.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label139.Border.TopColor = System.Drawing.Color.Black
        Me.Label139.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label139.Height = 0.21!
        Me.Label139.HyperLink = Nothing
        Me.Label139.Left = 3.7!
        Me.Label139.Name = "Label139"
        Me.Label139.Style = "color: White; text-align: center; background-color: Gray; font-size: 8pt; font-fami" & _
            "ly: ＭＳ ゴシック; vertical-align: middle; "
        Me.Label139.Text = "取"
        Me.Label139.Top = 5.76!
        Me.Label139.Width = 0.15!
        '
        'Label140
        '
        Me.Label140.Border.BottomColor = System.Drawing.Color.Black
        Me.Label140.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label140.Border.LeftColor = System.Drawing.Color.Black
        Me.Label140.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label140.Border.RightColor = System.Drawing.Color.Black
        Me.Label140.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label140.Border.TopColor = System.Drawing.Color.Black
        Me.Label140.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label140.Height = 0.21!
        Me.Label140.HyperLink = Nothing
        Me.Label140.Left = 3.7!
        Me.Label140.Name = "Label140"
        Me.Label140.Style = "color: White; text-align: center; background-color: Gray; font-size: 8pt; font-fami" & _
            "ly: ＭＳ ゴシック; vertical-align: middle; "
        Me.Label140.Text = "車"
        Me.Label140.Top = 5.97!
        Me.Label140.Width = 0.15!
        '
        'Label141
        '
        Me.Label141.Border.BottomColor = System.Drawing.Color.Black
        Me.Label141.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label141.Border.LeftColor = System.Drawing.Color.Black
        Me.Label141.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label141.Border.RightColor = System.Drawing.Color.Black
        Me.Label141.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label141.Border.TopColor = System.Drawing.Color.Black
        Me.Label141.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label141.Height = 0.21!
        Me.Label141.HyperLink = Nothing
    End Sub

End Class
