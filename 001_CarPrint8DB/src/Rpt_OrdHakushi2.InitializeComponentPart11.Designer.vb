Imports CarPrint8DB.CP.Com.BaseCom
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports CarPrint8DB.CP

Partial Public Class Rpt_OrdHakushi2
    Inherits DataDynamics.ActiveReports.ActiveReport3

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart11()
        Me.lblHikazeiYobiNm2.Border.BottomStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblHikazeiYobiNm2.Border.LeftColor = System.Drawing.Color.Black
        Me.lblHikazeiYobiNm2.Border.LeftStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblHikazeiYobiNm2.Border.RightColor = System.Drawing.Color.Black
        Me.lblHikazeiYobiNm2.Border.RightStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblHikazeiYobiNm2.Border.TopColor = System.Drawing.Color.Black
        Me.lblHikazeiYobiNm2.Border.TopStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblHikazeiYobiNm2.Height = 0.15!
        Me.lblHikazeiYobiNm2.HyperLink = Nothing
        Me.lblHikazeiYobiNm2.Left = 0.35!
        Me.lblHikazeiYobiNm2.Name = "lblHikazeiYobiNm2"
        Me.lblHikazeiYobiNm2.Style = "text-align: left; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: middle; " & _
            ""
        Me.lblHikazeiYobiNm2.Text = "lblHikazeiYobiNm2"
        Me.lblHikazeiYobiNm2.Top = 6.66!
        Me.lblHikazeiYobiNm2.Width = 1.15!
        '
        'lblHikazeiYobiNm3
        '
        Me.lblHikazeiYobiNm3.Border.BottomColor = System.Drawing.Color.Black
        Me.lblHikazeiYobiNm3.Border.BottomStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblHikazeiYobiNm3.Border.LeftColor = System.Drawing.Color.Black
        Me.lblHikazeiYobiNm3.Border.LeftStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblHikazeiYobiNm3.Border.RightColor = System.Drawing.Color.Black
        Me.lblHikazeiYobiNm3.Border.RightStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblHikazeiYobiNm3.Border.TopColor = System.Drawing.Color.Black
        Me.lblHikazeiYobiNm3.Border.TopStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblHikazeiYobiNm3.Height = 0.15!
        Me.lblHikazeiYobiNm3.HyperLink = Nothing
        Me.lblHikazeiYobiNm3.Left = 0.35!
        Me.lblHikazeiYobiNm3.Name = "lblHikazeiYobiNm3"
        Me.lblHikazeiYobiNm3.Style = "text-align: left; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: middle; " & _
            ""
        Me.lblHikazeiYobiNm3.Text = "lblHikazeiYobiNm3"
        Me.lblHikazeiYobiNm3.Top = 6.81!
        Me.lblHikazeiYobiNm3.Width = 1.15!
        '
        'lblHikazeiYobiM3
        '
        Me.lblHikazeiYobiM3.Border.BottomColor = System.Drawing.Color.Black
        Me.lblHikazeiYobiM3.Border.BottomStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblHikazeiYobiM3.Border.LeftColor = System.Drawing.Color.Black
        Me.lblHikazeiYobiM3.Border.LeftStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblHikazeiYobiM3.Border.RightColor = System.Drawing.Color.Black
        Me.lblHikazeiYobiM3.Border.RightStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblHikazeiYobiM3.Border.TopColor = System.Drawing.Color.Black
        Me.lblHikazeiYobiM3.Border.TopStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblHikazeiYobiM3.Height = 0.15!
        Me.lblHikazeiYobiM3.HyperLink = Nothing
        Me.lblHikazeiYobiM3.Left = 1.5!
        Me.lblHikazeiYobiM3.Name = "lblHikazeiYobiM3"
        Me.lblHikazeiYobiM3.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: middle; " & _
            ""
        Me.lblHikazeiYobiM3.Text = "lblHikazeiYobiM3"
        Me.lblHikazeiYobiM3.Top = 6.81!
        Me.lblHikazeiYobiM3.Width = 1.05!
        '
        'lblHikazeiYobiM4
        '
        Me.lblHikazeiYobiM4.Border.BottomColor = System.Drawing.Color.Black
        Me.lblHikazeiYobiM4.Border.BottomStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblHikazeiYobiM4.Border.LeftColor = System.Drawing.Color.Black
        Me.lblHikazeiYobiM4.Border.LeftStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblHikazeiYobiM4.Border.RightColor = System.Drawing.Color.Black
        Me.lblHikazeiYobiM4.Border.RightStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblHikazeiYobiM4.Border.TopColor = System.Drawing.Color.Black
        Me.lblHikazeiYobiM4.Border.TopStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblHikazeiYobiM4.Height = 0.15!
        Me.lblHikazeiYobiM4.HyperLink = Nothing
        Me.lblHikazeiYobiM4.Left = 1.5!
        Me.lblHikazeiYobiM4.Name = "lblHikazeiYobiM4"
        Me.lblHikazeiYobiM4.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: middle; " & _
            ""
        Me.lblHikazeiYobiM4.Text = "lblHikazeiYobiM4"
        Me.lblHikazeiYobiM4.Top = 6.96!
        Me.lblHikazeiYobiM4.Width = 1.05!
        '
        'lblHikazeiYobiNm4
        '
        Me.lblHikazeiYobiNm4.Border.BottomColor = System.Drawing.Color.Black
        Me.lblHikazeiYobiNm4.Border.BottomStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblHikazeiYobiNm4.Border.LeftColor = System.Drawing.Color.Black
        Me.lblHikazeiYobiNm4.Border.LeftStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblHikazeiYobiNm4.Border.RightColor = System.Drawing.Color.Black
        Me.lblHikazeiYobiNm4.Border.RightStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblHikazeiYobiNm4.Border.TopColor = System.Drawing.Color.Black
        Me.lblHikazeiYobiNm4.Border.TopStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblHikazeiYobiNm4.Height = 0.15!
        Me.lblHikazeiYobiNm4.HyperLink = Nothing
        Me.lblHikazeiYobiNm4.Left = 0.35!
        Me.lblHikazeiYobiNm4.Name = "lblHikazeiYobiNm4"
        Me.lblHikazeiYobiNm4.Style = "text-align: left; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: middle; " & _
            ""
        Me.lblHikazeiYobiNm4.Text = "lblHikazeiYobiNm4"
        Me.lblHikazeiYobiNm4.Top = 6.96!
        Me.lblHikazeiYobiNm4.Width = 1.15!
        '
        'lblSonotaTotal
        '
        Me.lblSonotaTotal.Border.BottomColor = System.Drawing.Color.Black
        Me.lblSonotaTotal.Border.BottomStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblSonotaTotal.Border.LeftColor = System.Drawing.Color.Black
        Me.lblSonotaTotal.Border.LeftStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblSonotaTotal.Border.RightColor = System.Drawing.Color.Black
        Me.lblSonotaTotal.Border.RightStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblSonotaTotal.Border.TopColor = System.Drawing.Color.Black
        Me.lblSonotaTotal.Border.TopStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblSonotaTotal.Height = 0.18!
        Me.lblSonotaTotal.HyperLink = Nothing
        Me.lblSonotaTotal.Left = 1.5!
        Me.lblSonotaTotal.Name = "lblSonotaTotal"
        Me.lblSonotaTotal.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: middle; " & _
            ""
        Me.lblSonotaTotal.Text = "lblSonotaTotal"
        Me.lblSonotaTotal.Top = 7.11!
        Me.lblSonotaTotal.Width = 1.05!
        '
        'lblShokeihiTotal
        '
        Me.lblShokeihiTotal.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShokeihiTotal.Border.BottomStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblShokeihiTotal.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShokeihiTotal.Border.LeftStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblShokeihiTotal.Border.RightColor = System.Drawing.Color.Black
        Me.lblShokeihiTotal.Border.RightStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblShokeihiTotal.Border.TopColor = System.Drawing.Color.Black
        Me.lblShokeihiTotal.Border.TopStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblShokeihiTotal.Height = 0.2!
        Me.lblShokeihiTotal.HyperLink = Nothing
        Me.lblShokeihiTotal.Left = 1.5!
        Me.lblShokeihiTotal.Name = "lblShokeihiTotal"
        Me.lblShokeihiTotal.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: middle; " & _
            ""
        Me.lblShokeihiTotal.Text = "lblShokeihiTotal"
        Me.lblShokeihiTotal.Top = 7.29!
        Me.lblShokeihiTotal.Width = 1.05!
        '
        'lblTaxInfo4
        '
        Me.lblTaxInfo4.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTaxInfo4.Border.BottomStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblTaxInfo4.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTaxInfo4.Border.LeftStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblTaxInfo4.Border.RightColor = System.Drawing.Color.Black
        Me.lblTaxInfo4.Border.RightStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblTaxInfo4.Border.TopColor = System.Drawing.Color.Black
        Me.lblTaxInfo4.Border.TopStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblTaxInfo4.Height = 0.2!
        Me.lblTaxInfo4.HyperLink = Nothing
        Me.lblTaxInfo4.Left = 0!
        Me.lblTaxInfo4.Name = "lblTaxInfo4"
        Me.lblTaxInfo4.Style = "color: Black; text-align: center; font-size: 10pt; font-family: ＭＳ ゴシック; vertica" & _
            "l-align: middle; "
        Me.lblTaxInfo4.Text = "内消費税等合計　(C)"
        Me.lblTaxInfo4.Top = 7.49!
        Me.lblTaxInfo4.Width = 1.5!
        '
        'lblShohizeiTotal
        '
        Me.lblShohizeiTotal.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShohizeiTotal.Border.BottomStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblShohizeiTotal.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShohizeiTotal.Border.LeftStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblShohizeiTotal.Border.RightColor = System.Drawing.Color.Black
        Me.lblShohizeiTotal.Border.RightStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblShohizeiTotal.Border.TopColor = System.Drawing.Color.Black
        Me.lblShohizeiTotal.Border.TopStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblShohizeiTotal.Height = 0.2!
        Me.lblShohizeiTotal.HyperLink = Nothing
        Me.lblShohizeiTotal.Left = 1.5!
        Me.lblShohizeiTotal.Name = "lblShohizeiTotal"
        Me.lblShohizeiTotal.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: middle; " & _
            ""
        Me.lblShohizeiTotal.Text = "lblShohizeiTotal"
        Me.lblShohizeiTotal.Top = 7.49!
        Me.lblShohizeiTotal.Width = 1.05!
        '
        'Label117
        '
        Me.Label117.Border.BottomColor = System.Drawing.Color.Black
        Me.Label117.Border.BottomStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label117.Border.LeftColor = System.Drawing.Color.Black
        Me.Label117.Border.LeftStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label117.Border.RightColor = System.Drawing.Color.Black
        Me.Label117.Border.RightStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label117.Border.TopColor = System.Drawing.Color.Black
        Me.Label117.Border.TopStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label117.Height = 0.2!
        Me.Label117.HyperLink = Nothing
        Me.Label117.Left = 2.6!
        Me.Label117.Name = "Label117"
        Me.Label117.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: mid" & _
            "dle; "
        Me.Label117.Text = "① + ② - ③"
        Me.Label117.Top = 7.49!
        Me.Label117.Width = 0.9!
        '
        'Label118
        '
        Me.Label118.Border.BottomColor = System.Drawing.Color.Black
        Me.Label118.Border.BottomStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label118.Border.LeftColor = System.Drawing.Color.Black
        Me.Label118.Border.LeftStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label118.Border.RightColor = System.Drawing.Color.Black
        Me.Label118.Border.RightStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label118.Border.TopColor = System.Drawing.Color.Black
        Me.Label118.Border.TopStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label118.Height = 0.25!
        Me.Label118.HyperLink = Nothing
        Me.Label118.Left = 0!
        Me.Label118.Name = "Label118"
        Me.Label118.Style = "color: Black; text-align: center; font-size: 12pt; font-family: ＭＳ ゴシック; vert" & _
            "ical-align: middle; "
        Me.Label118.Text = "現金販売価格(D)"
        Me.Label118.Top = 7.69!
        Me.Label118.Width = 1.5!
        '
        'lblGenkinHanbaiKakaku
        '
        Me.lblGenkinHanbaiKakaku.Border.BottomColor = System.Drawing.Color.Black
        Me.lblGenkinHanbaiKakaku.Border.BottomStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblGenkinHanbaiKakaku.Border.LeftColor = System.Drawing.Color.Black
        Me.lblGenkinHanbaiKakaku.Border.LeftStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblGenkinHanbaiKakaku.Border.RightColor = System.Drawing.Color.Black
        Me.lblGenkinHanbaiKakaku.Border.RightStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblGenkinHanbaiKakaku.Border.TopColor = System.Drawing.Color.Black
        Me.lblGenkinHanbaiKakaku.Border.TopStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblGenkinHanbaiKakaku.Height = 0.25!
        Me.lblGenkinHanbaiKakaku.HyperLink = Nothing
        Me.lblGenkinHanbaiKakaku.Left = 1.5!
        Me.lblGenkinHanbaiKakaku.Name = "lblGenkinHanbaiKakaku"
        Me.lblGenkinHanbaiKakaku.Style = "text-align: right; font-size: 12pt; font-family: ＭＳ ゴシック; vertical-align: middle; " & _
            ""
        Me.lblGenkinHanbaiKakaku.Text = "lblGenkinHanbaiKakaku"
        Me.lblGenkinHanbaiKakaku.Top = 7.69!
        Me.lblGenkinHanbaiKakaku.Width = 1.05!
        '
        'lblGenkinInfo
        '
        Me.lblGenkinInfo.Border.BottomColor = System.Drawing.Color.Black
        Me.lblGenkinInfo.Border.BottomStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblGenkinInfo.Border.LeftColor = System.Drawing.Color.Black
        Me.lblGenkinInfo.Border.LeftStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblGenkinInfo.Border.RightColor = System.Drawing.Color.Black
        Me.lblGenkinInfo.Border.RightStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblGenkinInfo.Border.TopColor = System.Drawing.Color.Black
        Me.lblGenkinInfo.Border.TopStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblGenkinInfo.Height = 0.25!
        Me.lblGenkinInfo.HyperLink = Nothing
        Me.lblGenkinInfo.Left = 2.6!
        Me.lblGenkinInfo.Name = "lblGenkinInfo"
        Me.lblGenkinInfo.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblGenkinInfo.Text = "(A)+(B)+(C)"
        Me.lblGenkinInfo.Top = 7.69!
        Me.lblGenkinInfo.Width = 0.9!
        '
        'Label119
        '
        Me.Label119.Border.BottomColor = System.Drawing.Color.Black
        Me.Label119.Border.BottomStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label119.Border.LeftColor = System.Drawing.Color.Black
        Me.Label119.Border.LeftStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label119.Border.RightColor = System.Drawing.Color.Black
        Me.Label119.Border.RightStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label119.Border.TopColor = System.Drawing.Color.Black
        Me.Label119.Border.TopStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label119.Height = 0.18!
        Me.Label119.HyperLink = Nothing
        Me.Label119.Left = 2.6!
        Me.Label119.Name = "Label119"
        Me.Label119.Style = "text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; vertical-align: midd" & _
            "le; "
        Me.Label119.Text = "(ﾊ､ﾆ)を含みます"
        Me.Label119.Top = 7.94!
        Me.Label119.Width = 0.9!
        '
        'lblShitadoriZansaiGaku
        '
        Me.lblShitadoriZansaiGaku.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShitadoriZansaiGaku.Border.BottomStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblShitadoriZansaiGaku.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShitadoriZansaiGaku.Border.LeftStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblShitadoriZansaiGaku.Border.RightColor = System.Drawing.Color.Black
        Me.lblShitadoriZansaiGaku.Border.RightStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblShitadoriZansaiGaku.Border.TopColor = System.Drawing.Color.Black
        Me.lblShitadoriZansaiGaku.Border.TopStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblShitadoriZansaiGaku.Height = 0.18!
        Me.lblShitadoriZansaiGaku.HyperLink = Nothing
        Me.lblShitadoriZansaiGaku.Left = 1.5!
        Me.lblShitadoriZansaiGaku.Name = "lblShitadoriZansaiGaku"
        Me.lblShitadoriZansaiGaku.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: middle; " & _
            ""
        Me.lblShitadoriZansaiGaku.Text = "lblShitadoriZansaiGaku"
        Me.lblShitadoriZansaiGaku.Top = 8.3!
        Me.lblShitadoriZansaiGaku.Width = 1.05!
        '
        'Label121
        '
        Me.Label121.Border.BottomColor = System.Drawing.Color.Black
        Me.Label121.Border.BottomStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label121.Border.LeftColor = System.Drawing.Color.Black
        Me.Label121.Border.LeftStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label121.Border.RightColor = System.Drawing.Color.Black
        Me.Label121.Border.RightStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label121.Border.TopColor = System.Drawing.Color.Black
        Me.Label121.Border.TopStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label121.Height = 0.2!
        Me.Label121.HyperLink = Nothing
        Me.Label121.Left = 0.15!
        Me.Label121.Name = "Label121"
        Me.Label121.Style = "color: White; text-align: center; background-color: Gray; font-size: 9pt; font-fami" & _
            "ly: ＭＳ ゴシック; vertical-align: middle; "
        Me.Label121.Text = "計　　(E)"
        Me.Label121.Top = 8.48!
        Me.Label121.Width = 1.35!
        '
        'Label41
        '
        Me.Label41.Border.BottomColor = System.Drawing.Color.Black
        Me.Label41.Border.BottomStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label41.Border.LeftColor = System.Drawing.Color.Black
        Me.Label41.Border.LeftStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label41.Border.RightColor = System.Drawing.Color.Black
        Me.Label41.Border.RightStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label41.Border.TopColor = System.Drawing.Color.Black
        Me.Label41.Border.TopStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label41.Height = 0.3375!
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
        Me.lblTaxInfo3.Border.BottomStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblTaxInfo3.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTaxInfo3.Border.LeftStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblTaxInfo3.Border.RightColor = System.Drawing.Color.Black
        Me.lblTaxInfo3.Border.RightStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblTaxInfo3.Border.TopColor = System.Drawing.Color.Black
        Me.lblTaxInfo3.Border.TopStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblTaxInfo3.Height = 0.18!
        Me.lblTaxInfo3.HyperLink = Nothing
        Me.lblTaxInfo3.Left = 2.6!
        Me.lblTaxInfo3.Name = "lblTaxInfo3"
        Me.lblTaxInfo3.Style = "color: Black; text-align: center; background-color: LightGrey; font-size: 9pt; font" & _
            "-family: ＭＳ ゴシック; vertical-align: middle; "
        Me.lblTaxInfo3.Text = "消 費 税 等"
        Me.lblTaxInfo3.Top = 8.3!
        Me.lblTaxInfo3.Width = 0.9!
        '
        'lblShitadoriZei
        '
        Me.lblShitadoriZei.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShitadoriZei.Border.BottomStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblShitadoriZei.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShitadoriZei.Border.LeftStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblShitadoriZei.Border.RightColor = System.Drawing.Color.Black
        Me.lblShitadoriZei.Border.RightStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblShitadoriZei.Border.TopColor = System.Drawing.Color.Black
        Me.lblShitadoriZei.Border.TopStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblShitadoriZei.Height = 0.2!
        Me.lblShitadoriZei.HyperLink = Nothing
        Me.lblShitadoriZei.Left = 2.75!
        Me.lblShitadoriZei.Name = "lblShitadoriZei"
        Me.lblShitadoriZei.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: middle; " & _
            ""
        Me.lblShitadoriZei.Text = "lblShitadoriZei"
        Me.lblShitadoriZei.Top = 8.48!
        Me.lblShitadoriZei.Width = 0.75!
        '
        'Label131
        '
        Me.Label131.Border.BottomColor = System.Drawing.Color.Black
        Me.Label131.Border.BottomStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label131.Border.LeftColor = System.Drawing.Color.Black
        Me.Label131.Border.LeftStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label131.Border.RightColor = System.Drawing.Color.Black
        Me.Label131.Border.RightStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label131.Border.TopColor = System.Drawing.Color.Black
        Me.Label131.Border.TopStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label131.Height = 0.18!
        Me.Label131.HyperLink = Nothing
        Me.Label131.Left = 0.35!
        Me.Label131.Name = "Label131"
        Me.Label131.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: midd" & _
            "le; "
        Me.Label131.Text = "現　　　　　金"
        Me.Label131.Top = 8.68!
        Me.Label131.Width = 1.15!
        '
        'Label132
        '
        Me.Label132.Border.BottomColor = System.Drawing.Color.Black
        Me.Label132.Border.BottomStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label132.Border.LeftColor = System.Drawing.Color.Black
        Me.Label132.Border.LeftStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label132.Border.RightColor = System.Drawing.Color.Black
        Me.Label132.Border.RightStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label132.Border.TopColor = System.Drawing.Color.Black
        Me.Label132.Border.TopStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label132.Height = 0.18!
        Me.Label132.HyperLink = Nothing
        Me.Label132.Left = 0.35!
        Me.Label132.Name = "Label132"
        Me.Label132.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: midd" & _
            "le; "
        Me.Label132.Text = "申　　込　　金"
        Me.Label132.Top = 8.86!
        Me.Label132.Width = 1.15!
        '
        'Label133
        '
        Me.Label133.Border.BottomColor = System.Drawing.Color.Black
        Me.Label133.Border.BottomStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label133.Border.LeftColor = System.Drawing.Color.Black
        Me.Label133.Border.LeftStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label133.Border.RightColor = System.Drawing.Color.Black
        Me.Label133.Border.RightStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label133.Border.TopColor = System.Drawing.Color.Black
        Me.Label133.Border.TopStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label133.Height = 0.18!
        Me.Label133.HyperLink = Nothing
        Me.Label133.Left = 0.35!
        Me.Label133.Name = "Label133"
        Me.Label133.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: midd" & _
            "le; "
        Me.Label133.Text = "下　　取　　車"
        Me.Label133.Top = 9.04!
        Me.Label133.Width = 1.15!
        '
        'Label134
        '
        Me.Label134.Border.BottomColor = System.Drawing.Color.Black
        Me.Label134.Border.BottomStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label134.Border.LeftColor = System.Drawing.Color.Black
        Me.Label134.Border.LeftStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label134.Border.RightColor = System.Drawing.Color.Black
        Me.Label134.Border.RightStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label134.Border.TopColor = System.Drawing.Color.Black
        Me.Label134.Border.TopStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label134.Height = 0.27!
        Me.Label134.HyperLink = Nothing
        Me.Label134.Left = 0.15!
        Me.Label134.Name = "Label134"
        Me.Label134.Style = "text-align: center; background-color: LightGrey; font-size: 8pt; font-family: ＭＳ " & _
            "ゴシック; vertical-align: middle; "
        Me.Label134.Text = "頭"
        Me.Label134.Top = 8.68!
        Me.Label134.Width = 0.15!
        '
        'Label135
        '
        Me.Label135.Border.BottomColor = System.Drawing.Color.Black
        Me.Label135.Border.BottomStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label135.Border.LeftColor = System.Drawing.Color.Black
        Me.Label135.Border.LeftStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label135.Border.RightColor = System.Drawing.Color.Black
        Me.Label135.Border.RightStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label135.Border.TopColor = System.Drawing.Color.Black
        Me.Label135.Border.TopStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label135.Height = 0.27!
        Me.Label135.HyperLink = Nothing
        Me.Label135.Left = 0.15!
        Me.Label135.Name = "Label135"
        Me.Label135.Style = "text-align: center; background-color: LightGrey; font-size: 8pt; font-family: ＭＳ " & _
            "ゴシック; vertical-align: middle; "
        Me.Label135.Text = "金"
        Me.Label135.Top = 8.95!
        Me.Label135.Width = 0.15!
        '
        'Label136
        '
        Me.Label136.Border.BottomColor = System.Drawing.Color.Black
        Me.Label136.Border.BottomStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label136.Border.LeftColor = System.Drawing.Color.Black
        Me.Label136.Border.LeftStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label136.Border.RightColor = System.Drawing.Color.Black
        Me.Label136.Border.RightStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label136.Border.TopColor = System.Drawing.Color.Black
        Me.Label136.Border.TopStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label136.Height = 0.18!
        Me.Label136.HyperLink = Nothing
        Me.Label136.Left = 0.15!
        Me.Label136.Name = "Label136"
        Me.Label136.Style = "text-align: center; background-color: LightGrey; font-size: 9pt; font-family: ＭＳ " & _
            "ゴシック; vertical-align: middle; "
        Me.Label136.Text = "計"
        Me.Label136.Top = 9.22!
        Me.Label136.Width = 1.35!
        '
        'lblMoushikomikin
        '
        Me.lblMoushikomikin.Border.BottomColor = System.Drawing.Color.Black
        Me.lblMoushikomikin.Border.BottomStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblMoushikomikin.Border.LeftColor = System.Drawing.Color.Black
        Me.lblMoushikomikin.Border.LeftStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblMoushikomikin.Border.RightColor = System.Drawing.Color.Black
        Me.lblMoushikomikin.Border.RightStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblMoushikomikin.Border.TopColor = System.Drawing.Color.Black
        Me.lblMoushikomikin.Border.TopStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblMoushikomikin.Height = 0.18!
        Me.lblMoushikomikin.HyperLink = Nothing
        Me.lblMoushikomikin.Left = 1.5!
        Me.lblMoushikomikin.Name = "lblMoushikomikin"
        Me.lblMoushikomikin.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: middle; " & _
            ""
        Me.lblMoushikomikin.Text = "lblMoushikomikin"
        Me.lblMoushikomikin.Top = 8.86!
        Me.lblMoushikomikin.Width = 1.05!
        '
        'lbbShitadorisha
        '
        Me.lbbShitadorisha.Border.BottomColor = System.Drawing.Color.Black
        Me.lbbShitadorisha.Border.BottomStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lbbShitadorisha.Border.LeftColor = System.Drawing.Color.Black
        Me.lbbShitadorisha.Border.LeftStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lbbShitadorisha.Border.RightColor = System.Drawing.Color.Black
        Me.lbbShitadorisha.Border.RightStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lbbShitadorisha.Border.TopColor = System.Drawing.Color.Black
        Me.lbbShitadorisha.Border.TopStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lbbShitadorisha.Height = 0.18!
        Me.lbbShitadorisha.HyperLink = Nothing
        Me.lbbShitadorisha.Left = 1.5!
        Me.lbbShitadorisha.Name = "lbbShitadorisha"
        Me.lbbShitadorisha.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: middle; " & _
            ""
        Me.lbbShitadorisha.Text = "lbbShitadorisha"
        Me.lbbShitadorisha.Top = 9.04!
        Me.lbbShitadorisha.Width = 1.05!
        '
        'lblAtamakin
        '
        Me.lblAtamakin.Border.BottomColor = System.Drawing.Color.Black
        Me.lblAtamakin.Border.BottomStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblAtamakin.Border.LeftColor = System.Drawing.Color.Black
        Me.lblAtamakin.Border.LeftStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblAtamakin.Border.RightColor = System.Drawing.Color.Black
        Me.lblAtamakin.Border.RightStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblAtamakin.Border.TopColor = System.Drawing.Color.Black
        Me.lblAtamakin.Border.TopStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblAtamakin.Height = 0.18!
        Me.lblAtamakin.HyperLink = Nothing
        Me.lblAtamakin.Left = 1.5!
        Me.lblAtamakin.Name = "lblAtamakin"
        Me.lblAtamakin.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: middle; " & _
            ""
        Me.lblAtamakin.Text = "lblAtamakin"
        Me.lblAtamakin.Top = 9.22!
        Me.lblAtamakin.Width = 1.05!
        '
        'Label109
        '
        Me.Label109.Border.BottomColor = System.Drawing.Color.Black
        Me.Label109.Border.BottomStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label109.Border.LeftColor = System.Drawing.Color.Black
        Me.Label109.Border.LeftStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label109.Border.RightColor = System.Drawing.Color.Black
        Me.Label109.Border.RightStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label109.Border.TopColor = System.Drawing.Color.Black
        Me.Label109.Border.TopStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label109.Height = 0.18!
        Me.Label109.HyperLink = Nothing
        Me.Label109.Left = 0.15!
        Me.Label109.Name = "Label109"
        Me.Label109.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: midd" & _
            "le; "
        Me.Label109.Text = "割　 賦　 元　 金"
        Me.Label109.Top = 9.4!
        Me.Label109.Width = 1.35!
        '
        'lblKappuGankin
        '
        Me.lblKappuGankin.Border.BottomColor = System.Drawing.Color.Black
        Me.lblKappuGankin.Border.BottomStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblKappuGankin.Border.LeftColor = System.Drawing.Color.Black
        Me.lblKappuGankin.Border.LeftStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblKappuGankin.Border.RightColor = System.Drawing.Color.Black
        Me.lblKappuGankin.Border.RightStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblKappuGankin.Border.TopColor = System.Drawing.Color.Black
        Me.lblKappuGankin.Border.TopStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblKappuGankin.Height = 0.18!
        Me.lblKappuGankin.HyperLink = Nothing
        Me.lblKappuGankin.Left = 1.5!
        Me.lblKappuGankin.Name = "lblKappuGankin"
        Me.lblKappuGankin.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: middle; " & _
            ""
        Me.lblKappuGankin.Text = "lblKappuGankin"
        Me.lblKappuGankin.Top = 9.4!
        Me.lblKappuGankin.Width = 1.05!
        '
        'Label137
        '
        Me.Label137.Border.BottomColor = System.Drawing.Color.Black
        Me.Label137.Border.BottomStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label137.Border.LeftColor = System.Drawing.Color.Black
        Me.Label137.Border.LeftStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label137.Border.RightColor = System.Drawing.Color.Black
        Me.Label137.Border.RightStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label137.Border.TopColor = System.Drawing.Color.Black
        Me.Label137.Border.TopStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label137.Height = 0.18!
        Me.Label137.HyperLink = Nothing
        Me.Label137.Left = 2.6!
        Me.Label137.Name = "Label137"
        Me.Label137.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: midd" & _
            "le; "
        Me.Label137.Text = "(E)"
        Me.Label137.Top = 9.04!
        Me.Label137.Width = 0.3!
        '
        'Label138
        '
        Me.Label138.Border.BottomColor = System.Drawing.Color.Black
        Me.Label138.Border.BottomStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label138.Border.LeftColor = System.Drawing.Color.Black
        Me.Label138.Border.LeftStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label138.Border.RightColor = System.Drawing.Color.Black
        Me.Label138.Border.RightStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label138.Border.TopColor = System.Drawing.Color.Black
        Me.Label138.Border.TopStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label138.Height = 0.18!
        Me.Label138.HyperLink = Nothing
        Me.Label138.Left = 2.6!
        Me.Label138.Name = "Label138"
        Me.Label138.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: midd" & _
            "le; "
        Me.Label138.Text = "(F)"
        Me.Label138.Top = 9.4!
        Me.Label138.Width = 0.3!
        '
        'lblShiharaiGokeikin
        '
        Me.lblShiharaiGokeikin.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShiharaiGokeikin.Border.BottomStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblShiharaiGokeikin.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShiharaiGokeikin.Border.LeftStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblShiharaiGokeikin.Border.RightColor = System.Drawing.Color.Black
        Me.lblShiharaiGokeikin.Border.RightStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblShiharaiGokeikin.Border.TopColor = System.Drawing.Color.Black
        Me.lblShiharaiGokeikin.Border.TopStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblShiharaiGokeikin.Height = 0.22!
        Me.lblShiharaiGokeikin.HyperLink = Nothing
        Me.lblShiharaiGokeikin.Left = 1.5!
        Me.lblShiharaiGokeikin.Name = "lblShiharaiGokeikin"
        Me.lblShiharaiGokeikin.Style = "text-align: right; font-weight: bold; font-size: 15pt; font-family: ＭＳ Ｐ明朝; ver" & _
            "tical-align: middle; "
        Me.lblShiharaiGokeikin.Text = "ShiharaiGoke"
        Me.lblShiharaiGokeikin.Top = 9.58!
        Me.lblShiharaiGokeikin.Width = 1.2!
        '
        'lblSagaku
        '
        Me.lblSagaku.Border.BottomColor = System.Drawing.Color.Black
        Me.lblSagaku.Border.BottomStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblSagaku.Border.LeftColor = System.Drawing.Color.Black
        Me.lblSagaku.Border.LeftStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblSagaku.Border.RightColor = System.Drawing.Color.Black
        Me.lblSagaku.Border.RightStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblSagaku.Border.TopColor = System.Drawing.Color.Black
        Me.lblSagaku.Border.TopStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblSagaku.Height = 0.2!
        Me.lblSagaku.HyperLink = Nothing
        Me.lblSagaku.Left = 0.1!
        Me.lblSagaku.Name = "lblSagaku"
        Me.lblSagaku.Style = "text-align: left; font-weight: normal; font-size: 9pt; font-family: ＭＳ 明朝; vertic" & _
            "al-align: middle; "
        Me.lblSagaku.Text = "lblSagaku"
        Me.lblSagaku.Top = 9.8!
        Me.lblSagaku.Width = 2.7!
        '
        'Label139
        '
        Me.Label139.Border.BottomColor = System.Drawing.Color.Black
        Me.Label139.Border.BottomStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label139.Border.LeftColor = System.Drawing.Color.Black
        Me.Label139.Border.LeftStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label139.Border.RightColor = System.Drawing.Color.Black
        Me.Label139.Border.RightStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label139.Border.TopColor = System.Drawing.Color.Black
        Me.Label139.Border.TopStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label139.Height = 0.252!
        Me.Label139.HyperLink = Nothing
        Me.Label139.Left = 3.7!
        Me.Label139.Name = "Label139"
        Me.Label139.Style = "color: White; text-align: center; background-color: Gray; font-size: 8pt; font-fami" & _
            "ly: ＭＳ ゴシック; vertical-align: middle; "
        Me.Label139.Text = "取"
        Me.Label139.Top = 5.642!
        Me.Label139.Width = 0.15!
        '
        'Label140
        '
        Me.Label140.Border.BottomColor = System.Drawing.Color.Black
        Me.Label140.Border.BottomStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label140.Border.LeftColor = System.Drawing.Color.Black
        Me.Label140.Border.LeftStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label140.Border.RightColor = System.Drawing.Color.Black
        Me.Label140.Border.RightStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label140.Border.TopColor = System.Drawing.Color.Black
        Me.Label140.Border.TopStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label140.Height = 0.252!
        Me.Label140.HyperLink = Nothing
        Me.Label140.Left = 3.7!
        Me.Label140.Name = "Label140"
        Me.Label140.Style = "color: White; text-align: center; background-color: Gray; font-size: 8pt; font-fami" & _
            "ly: ＭＳ ゴシック; vertical-align: middle; "
        Me.Label140.Text = "車"
        Me.Label140.Top = 5.894!
        Me.Label140.Width = 0.15!
        '
        'Label141
        '
        Me.Label141.Border.BottomColor = System.Drawing.Color.Black
        Me.Label141.Border.BottomStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label141.Border.LeftColor = System.Drawing.Color.Black
        Me.Label141.Border.LeftStyle = CType(DataDynamics.ActiveReports.BorderLineStyle.None, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label141.Border.RightColor = System.Drawing.Color.Black

    End Sub

End Class
