Partial Public Class Rpt_EstAO02
    Inherits DataDynamics.ActiveReports.ActiveReport3

    '注意: 以下のプロシージャは ActiveReports デザイナで必要です。
    'それを使って変更できます。
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart8()
        Me.lblHokenryoView1.HyperLink = Nothing
        Me.lblHokenryoView1.Left = 6.67!
        Me.lblHokenryoView1.Name = "lblHokenryoView1"
        Me.lblHokenryoView1.Style = "text-align: center; font-size: 5pt; font-family: ＭＳ 明朝; vertical-align: middle"& _ 
            "; "
        Me.lblHokenryoView1.Text = "保険料"
        Me.lblHokenryoView1.Top = 8.78!
        Me.lblHokenryoView1.Width = 0.18!
        Me.lblHokenryoView2.Border.BottomColor = System.Drawing.Color.Black
        Me.lblHokenryoView2.Border.BottomStyle = CType(0,DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblHokenryoView2.Border.LeftColor = System.Drawing.Color.Black
        Me.lblHokenryoView2.Border.LeftStyle = CType(0,DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblHokenryoView2.Border.RightColor = System.Drawing.Color.Black
        Me.lblHokenryoView2.Border.RightStyle = CType(0,DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblHokenryoView2.Border.TopColor = System.Drawing.Color.Black
        Me.lblHokenryoView2.Border.TopStyle = CType(0,DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblHokenryoView2.Height = 0.17!
        Me.lblHokenryoView2.HyperLink = Nothing
        Me.lblHokenryoView2.Left = 6.67!
        Me.lblHokenryoView2.Name = "lblHokenryoView2"
        Me.lblHokenryoView2.Style = "text-align: center; font-size: 5pt; font-family: ＭＳ 明朝; vertical-align: middle"& _ 
            "; "
        Me.lblHokenryoView2.Text = "保険料"
        Me.lblHokenryoView2.Top = 8.95!
        Me.lblHokenryoView2.Width = 0.18!
        Me.lblHokenryoView3.Border.BottomColor = System.Drawing.Color.Black
        Me.lblHokenryoView3.Border.BottomStyle = CType(0,DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblHokenryoView3.Border.LeftColor = System.Drawing.Color.Black
        Me.lblHokenryoView3.Border.LeftStyle = CType(0,DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblHokenryoView3.Border.RightColor = System.Drawing.Color.Black
        Me.lblHokenryoView3.Border.RightStyle = CType(0,DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblHokenryoView3.Border.TopColor = System.Drawing.Color.Black
        Me.lblHokenryoView3.Border.TopStyle = CType(0,DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblHokenryoView3.Height = 0.17!
        Me.lblHokenryoView3.HyperLink = Nothing
        Me.lblHokenryoView3.Left = 6.67!
        Me.lblHokenryoView3.Name = "lblHokenryoView3"
        Me.lblHokenryoView3.Style = "text-align: center; font-size: 5pt; font-family: ＭＳ 明朝; vertical-align: middle"& _ 
            "; "
        Me.lblHokenryoView3.Text = "保険料"
        Me.lblHokenryoView3.Top = 9.11!
        Me.lblHokenryoView3.Width = 0.18!
        Me.lblHokenryoView4.Border.BottomColor = System.Drawing.Color.Black
        Me.lblHokenryoView4.Border.BottomStyle = CType(0,DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblHokenryoView4.Border.LeftColor = System.Drawing.Color.Black
        Me.lblHokenryoView4.Border.LeftStyle = CType(0,DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblHokenryoView4.Border.RightColor = System.Drawing.Color.Black
        Me.lblHokenryoView4.Border.RightStyle = CType(0,DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblHokenryoView4.Border.TopColor = System.Drawing.Color.Black
        Me.lblHokenryoView4.Border.TopStyle = CType(0,DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblHokenryoView4.Height = 0.17!
        Me.lblHokenryoView4.HyperLink = Nothing
        Me.lblHokenryoView4.Left = 6.67!
        Me.lblHokenryoView4.Name = "lblHokenryoView4"
        Me.lblHokenryoView4.Style = "text-align: center; font-size: 5pt; font-family: ＭＳ 明朝; vertical-align: middle"& _ 
            "; "
        Me.lblHokenryoView4.Text = "保険料"
        Me.lblHokenryoView4.Top = 9.28!
        Me.lblHokenryoView4.Width = 0.18!
        Me.Label1.Border.BottomColor = System.Drawing.Color.Black
        Me.Label1.Border.BottomStyle = CType(0, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label1.Border.LeftColor = System.Drawing.Color.Black
        Me.Label1.Border.LeftStyle = CType(0, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label1.Border.RightColor = System.Drawing.Color.Black
        Me.Label1.Border.RightStyle = CType(0, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label1.Border.TopColor = System.Drawing.Color.Black
        Me.Label1.Border.TopStyle = CType(0, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label1.Height = 0.16!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 6.76!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "text-align: right; font-size: 4pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.Label1.Text = "リサイクル"
        Me.Label1.Top = 7.125!
        Me.Label1.Width = 0.2!
        Me.lblShitadoriRecycleKin.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShitadoriRecycleKin.Border.BottomStyle = CType(0, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblShitadoriRecycleKin.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShitadoriRecycleKin.Border.LeftStyle = CType(0, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblShitadoriRecycleKin.Border.RightColor = System.Drawing.Color.Black
        Me.lblShitadoriRecycleKin.Border.RightStyle = CType(0, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblShitadoriRecycleKin.Border.TopColor = System.Drawing.Color.Black
        Me.lblShitadoriRecycleKin.Border.TopStyle = CType(0, DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblShitadoriRecycleKin.Height = 0.16!
        Me.lblShitadoriRecycleKin.HyperLink = Nothing
        Me.lblShitadoriRecycleKin.Left = 6.96!
        Me.lblShitadoriRecycleKin.Name = "lblShitadoriRecycleKin"
        Me.lblShitadoriRecycleKin.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblShitadoriRecycleKin.Text = "999,999円"
        Me.lblShitadoriRecycleKin.Top = 7.125!
        Me.lblShitadoriRecycleKin.Width = 0.6!
        Me.Label4.Border.BottomColor = System.Drawing.Color.Black
        Me.Label4.Border.BottomStyle = CType(0, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label4.Border.LeftColor = System.Drawing.Color.Black
        Me.Label4.Border.LeftStyle = CType(0, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label4.Border.RightColor = System.Drawing.Color.Black
        Me.Label4.Border.RightStyle = CType(0, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label4.Border.TopColor = System.Drawing.Color.Black
        Me.Label4.Border.TopStyle = CType(0, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label4.Height = 0.15!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 7.56!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "text-align: left; font-size: 5pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.Label4.Text = "(へ)"
        Me.Label4.Top = 7.125!
        Me.Label4.Width = 0.2!
        Me.Label2.Border.BottomColor = System.Drawing.Color.Black
        Me.Label2.Border.BottomStyle = CType(0, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label2.Border.LeftColor = System.Drawing.Color.Black
        Me.Label2.Border.LeftStyle = CType(0, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label2.Border.RightColor = System.Drawing.Color.Black
        Me.Label2.Border.RightStyle = CType(0, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label2.Border.TopColor = System.Drawing.Color.Black
        Me.Label2.Border.TopStyle = CType(0, DataDynamics.ActiveReports.BorderLineStyle)
        Me.Label2.Height = 0.168!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 3.8!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "ddo-char-set: 1; text-align: left; font-size: 6pt; font-family: ＭＳ ゴシック; vert" & _
            "ical-align: middle; "
        Me.Label2.Text = "+ (へ)を含みます"
        Me.Label2.Top = 8.61!
        Me.Label2.Width = 1.313!
        'Detail
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Height = 0!
        Me.Detail.Name = "Detail"
        'PageFooter
        Me.PageFooter.Height = 0!
        Me.PageFooter.Name = "PageFooter"
        'lblShuText
        Me.lblShuText.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShuText.Border.BottomStyle = CType(0,DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblShuText.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShuText.Border.LeftStyle = CType(0,DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblShuText.Border.RightColor = System.Drawing.Color.Black
        Me.lblShuText.Border.RightStyle = CType(0,DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblShuText.Border.TopColor = System.Drawing.Color.Black
        Me.lblShuText.Border.TopStyle = CType(0,DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblShuText.Height = 0.16!
        Me.lblShuText.HyperLink = Nothing
        Me.lblShuText.Left = 6.52!
        Me.lblShuText.Name = "lblShuText"
        Me.lblShuText.Style = "text-align: right; font-size: 8.25pt; font-family: ＭＳ 明朝; vertical-align: middl"& _ 
            "e; "
        Me.lblShuText.Text = "修復歴 ："
        Me.lblShuText.Top = 2.657!
        Me.lblShuText.Width = 0.6!
        'lblShuHukuReki
        Me.lblShuHukuReki.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShuHukuReki.Border.BottomStyle = CType(0,DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblShuHukuReki.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShuHukuReki.Border.LeftStyle = CType(0,DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblShuHukuReki.Border.RightColor = System.Drawing.Color.Black
        Me.lblShuHukuReki.Border.RightStyle = CType(0,DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblShuHukuReki.Border.TopColor = System.Drawing.Color.Black
        Me.lblShuHukuReki.Border.TopStyle = CType(0,DataDynamics.ActiveReports.BorderLineStyle)
        Me.lblShuHukuReki.Height = 0.16!
        Me.lblShuHukuReki.HyperLink = Nothing
        Me.lblShuHukuReki.Left = 7.125!
        Me.lblShuHukuReki.Name = "lblShuHukuReki"
        Me.lblShuHukuReki.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle"& _ 
            "; "
        Me.lblShuHukuReki.Text = "lblShuHukuReki"
        Me.lblShuHukuReki.Top = 2.657!
        Me.lblShuHukuReki.Width = 0.43!
        'Rpt_EstAO02
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.77!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt" & _ 
                    "; color: Black; font-family: MS UI Gothic; ddo-char-set: 128; ", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold; ", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold; ", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold; ", "Heading3", "Normal"))
        CType(Me.lblShitadoriCarName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblJibaiseki, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblJAF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNini, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAzukariKensaToroku, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAzukariShakoShomei, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAzukariSitadori, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShitadoriNenshiki, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShitadoriKatashiki, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShitadoriShakennbi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShitadoriJibaiMikeika, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShitadoriTorokuNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShitadoriShadaiNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShidadoriSoko, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShitadoriZeiMikeika, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShidatoriKakaku, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShitadoriTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGenkin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHikazeiYobiM1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHikazeiYobiM2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHikazeiYobiNm1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHikazeiYobiNm2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHikazeiYobiNm3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHikazeiYobiM3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHikazeiYobiM4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHikazeiYobiNm4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSonotaTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShokeihiTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShohizeiTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGenkinHanbaiKakaku, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShitadoriZansaiGaku, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShitadoriZei, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMoushikomikin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbbShitadorisha, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAtamakin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblKappuGankin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShiharaiGokeikin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShitadoriSateigaku, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShitadoriShoyusha, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShitadoriSateibi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShiyousha, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblKappuShokai, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNiniSharyoMenseki, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNiniTaijinKbn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNiniTaibutuKbn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNiniTojoshaKbn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNiniSharyoShurui, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNiniSharyoMoney, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblKappuNikaime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNiniTaijinShurui, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNiniTaijinMoney, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNiniTaibutuShurui, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNiniTaibutuMoney, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNiniTojoshaShurui, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNiniTojoshaMoney, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNiniShurui, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNiniTotalMoney, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblKappuBonusJi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblKappuBank, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblKappuKikan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblKappuKaisu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblKappuKaisuB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblKappuPayDay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblKappuTotalKaisu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblKappuBonusMonth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblKappuGankinR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblKappuTesuryo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblKazeiTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShokeihiKazeiMoney, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShokeihiKazeiTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTokubetsuNm6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTokubetsuNm7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTokubetsuNm8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTokubetsuNm9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTokubetsuSu6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTokubetsuSu7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTokubetsuSu8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTokubetsuSu9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTokubetsuKin6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTokubetsuKin7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTokubetsuKin8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTokubetsuKin9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTokubetsuKinTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblJisoshaZei, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblJidoshaShutokuZei, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblJidoshaJuryoZei, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShitadoriMinouZei, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblJidoshaZeiMonth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSharyoHontaiKakaku, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUserName1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUserName2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShinChuuKbn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAdress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblKiboNokiDay1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTaxKbn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOrderNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUserAdress1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUserTelFax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCarName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblKatashiki, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDoor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHensokuki, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGrade, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTorokuNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShakenbi1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNenshiki, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHaikiryo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSokoKyori, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShadaiBango, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTenkenBo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShiyou, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTaxInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFuzokuNm1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNebiki, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblKazeitaishoRitsu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFuzokuhinRitsu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTokubetsuShiyouRitsu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHontaiYobi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHontaiNebiki, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblKazeiTaishoGaku, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFuzokuhin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTokubetsu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHontaiYobiMoney, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHontaiTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblKensaTorokuHiyou, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShakoShomei, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNoshahiyou, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShitadoritetuduki, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShitadorisateiryou, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblKazeiYobiM1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblKazeiYobiM2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblKazeiYobiN1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblKazeiYobiN2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblKazeiYobiN3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblKazeiYobiN4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblKazeiYobiM3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblKazeiYobiM4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHontaiYobiMoneyTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblKazeiTaishoTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFuzokuhinTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTokubetsuTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHontaiTotalTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFuzokuNm2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFuzokuNm3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFuzokuNm4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFuzokuNm5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFuzokuNm6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFuzokuNm7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFuzokuNm8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFuzokuNm9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFuzokuSu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFuzokuSu2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFuzokuSu3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFuzokuSu4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFuzokuSu5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFuzokuSu6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFuzokuSu7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFuzokuSu8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFuzokuSu9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFuzokuKin1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFuzokuKin2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFuzokuKin3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFuzokuKin4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFuzokuKin5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFuzokuKin6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFuzokuKin7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFuzokuKin8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFuzokuKin9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFuzokuKinTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTokubetsuNm1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTokubetsuNm2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTokubetsuNm3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTokubetsuNm4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTokubetsuNm5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTokubetsuSu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTokubetsuSu2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTokubetsuSu3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTokubetsuSu4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTokubetsuSu5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTokubetsuKin1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTokubetsuKin2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTokubetsuKin3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTokubetsuKin4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTokubetsuKin5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblJidoshaShozeiTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labelHyoukabanInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBiko2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBottomBiko1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOrderDay1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDocInkanShomeisho, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDocJininshoShodakusho, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDocIninjyou, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDocJuminHyo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDocShitadoriCarTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDocHoshoninInkanShomei, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDocJoutoShomei, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGenkinInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOrderDay2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOrderDay3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblKiboNokiDay2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblKiboNokiDay3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShakenbi2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShakenbi3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHokenKingakuView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHokenKingakuView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHokenKingakuView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHokenKingakuView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHokenryoView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHokenryoView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHokenryoView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHokenryoView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShitadoriRecycleKin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShuText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShuHukuReki, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub
End Class
