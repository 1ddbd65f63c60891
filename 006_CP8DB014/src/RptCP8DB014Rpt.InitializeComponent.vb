Partial Public Class RptCP8DB014Rpt
    Inherits DataDynamics.ActiveReports.ActiveReport3

#Region " ActiveReports の設計ツールでサポートされているコード "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.lblTitle = New DataDynamics.ActiveReports.Label
        Me.Label12 = New DataDynamics.ActiveReports.Label
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.lblBoughtDate = New DataDynamics.ActiveReports.Label
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.Label13 = New DataDynamics.ActiveReports.Label
        Me.Label14 = New DataDynamics.ActiveReports.Label
        Me.Label15 = New DataDynamics.ActiveReports.Label
        Me.Label16 = New DataDynamics.ActiveReports.Label
        Me.Label17 = New DataDynamics.ActiveReports.Label
        Me.Label18 = New DataDynamics.ActiveReports.Label
        Me.Label20 = New DataDynamics.ActiveReports.Label
        Me.Label22 = New DataDynamics.ActiveReports.Label
        Me.Label24 = New DataDynamics.ActiveReports.Label
        Me.Label26 = New DataDynamics.ActiveReports.Label
        Me.lblSaledDate = New DataDynamics.ActiveReports.Label
        Me.Label61 = New DataDynamics.ActiveReports.Label
        Me.Label62 = New DataDynamics.ActiveReports.Label
        Me.Label65 = New DataDynamics.ActiveReports.Label
        Me.Label67 = New DataDynamics.ActiveReports.Label
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.Label66 = New DataDynamics.ActiveReports.Label
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.shpDetailBack1 = New DataDynamics.ActiveReports.Shape
        Me.txtIdKey = New DataDynamics.ActiveReports.TextBox
        Me.txtBoughtPostNoS = New DataDynamics.ActiveReports.TextBox
        Me.txtSaledTel_CellNoS = New DataDynamics.ActiveReports.TextBox
        Me.txtBoughtCustomerStaffNameS = New DataDynamics.ActiveReports.TextBox
        Me.txtBoughtTel_CellNoS = New DataDynamics.ActiveReports.TextBox
        Me.txtBoughtCustomerGroupNameS = New DataDynamics.ActiveReports.TextBox
        Me.txtBoughtCutomerNameS = New DataDynamics.ActiveReports.TextBox
        Me.txtBoughtKbnCustomer = New DataDynamics.ActiveReports.TextBox
        Me.txtKakuninMethod1S = New DataDynamics.ActiveReports.TextBox
        Me.txtBoughtPriceS = New DataDynamics.ActiveReports.TextBox
        Me.txtSuryoS = New DataDynamics.ActiveReports.TextBox
        Me.txtBoushtNotes12S = New DataDynamics.ActiveReports.TextBox
        Me.txtSaledPostNoS = New DataDynamics.ActiveReports.TextBox
        Me.txtSaledCustomerGroupNameS = New DataDynamics.ActiveReports.TextBox
        Me.txtSaledCustomerStaffNameS = New DataDynamics.ActiveReports.TextBox
        Me.txtBoushtNotes10S = New DataDynamics.ActiveReports.TextBox
        Me.txtBoushtNotes11S = New DataDynamics.ActiveReports.TextBox
        Me.txtBoushtNotes9S = New DataDynamics.ActiveReports.TextBox
        Me.txtBoushtNotes8S = New DataDynamics.ActiveReports.TextBox
        Me.txtBoushtNotes7S = New DataDynamics.ActiveReports.TextBox
        Me.txtSaledCustomerCdS = New DataDynamics.ActiveReports.TextBox
        Me.txtBoushtNotes6S = New DataDynamics.ActiveReports.TextBox
        Me.txtSaledDateS = New DataDynamics.ActiveReports.TextBox
        Me.txtSaledKbnS = New DataDynamics.ActiveReports.TextBox
        Me.txtSaledPriceS = New DataDynamics.ActiveReports.TextBox
        Me.txtBoushtNotes5S = New DataDynamics.ActiveReports.TextBox
        Me.txtBoushtNotes4S = New DataDynamics.ActiveReports.TextBox
        Me.txtBoushtNotes3S = New DataDynamics.ActiveReports.TextBox
        Me.txtBoushtNotes2S = New DataDynamics.ActiveReports.TextBox
        Me.txtBoughtName4S = New DataDynamics.ActiveReports.TextBox
        Me.txtBoughtName3S = New DataDynamics.ActiveReports.TextBox
        Me.txtBoughtName2S = New DataDynamics.ActiveReports.TextBox
        Me.txtBoughtName1S = New DataDynamics.ActiveReports.TextBox
        Me.txtBoughtKbnS = New DataDynamics.ActiveReports.TextBox
        Me.txtBoughtDate = New DataDynamics.ActiveReports.TextBox
        Me.txtBoughtKbn = New DataDynamics.ActiveReports.TextBox
        Me.txtBoughtName1 = New DataDynamics.ActiveReports.TextBox
        Me.txtBoushtNotes1 = New DataDynamics.ActiveReports.TextBox
        Me.txtSuryo = New DataDynamics.ActiveReports.TextBox
        Me.txtBoughtPrice = New DataDynamics.ActiveReports.TextBox
        Me.txtKakuninMethod = New DataDynamics.ActiveReports.TextBox
        Me.txtBoughtCutomerAdrs = New DataDynamics.ActiveReports.TextBox
        Me.txtBoughtCutomerName = New DataDynamics.ActiveReports.TextBox
        Me.txtBoughtAge = New DataDynamics.ActiveReports.TextBox
        Me.txtBoughtKindOfWork = New DataDynamics.ActiveReports.TextBox
        Me.txtSaledDate = New DataDynamics.ActiveReports.TextBox
        Me.txtBoughtDateS = New DataDynamics.ActiveReports.TextBox
        Me.txtBoushtNotes1S = New DataDynamics.ActiveReports.TextBox
        Me.txtKakuninMethod2S = New DataDynamics.ActiveReports.TextBox
        Me.txtBoughtCustomerCd = New DataDynamics.ActiveReports.TextBox
        Me.txtBoughtPrefNameS = New DataDynamics.ActiveReports.TextBox
        Me.txtBoughtCityNameS = New DataDynamics.ActiveReports.TextBox
        Me.txtBoughtChoikiNameS = New DataDynamics.ActiveReports.TextBox
        Me.txtBoughtBanchiS = New DataDynamics.ActiveReports.TextBox
        Me.txtoughtBuillNameS = New DataDynamics.ActiveReports.TextBox
        Me.txtBoughtRoomNoS = New DataDynamics.ActiveReports.TextBox
        Me.txtBoughtTelNoS = New DataDynamics.ActiveReports.TextBox
        Me.txtBoughtTel_InSideNoS = New DataDynamics.ActiveReports.TextBox
        Me.txtBoughtTel_FaxNoS = New DataDynamics.ActiveReports.TextBox
        Me.txtBoughtKindOfWorkS = New DataDynamics.ActiveReports.TextBox
        Me.txtBoughtAgeS = New DataDynamics.ActiveReports.TextBox
        Me.txtSaledKbnCustomerS = New DataDynamics.ActiveReports.TextBox
        Me.txtSaledCutomerNameS = New DataDynamics.ActiveReports.TextBox
        Me.txtSaledPrefNameS = New DataDynamics.ActiveReports.TextBox
        Me.txtSaledCityNameS = New DataDynamics.ActiveReports.TextBox
        Me.txtSaledChoikiNameS = New DataDynamics.ActiveReports.TextBox
        Me.txtSaledBanchiS = New DataDynamics.ActiveReports.TextBox
        Me.txtSaledBuillNameS = New DataDynamics.ActiveReports.TextBox
        Me.txtSaledRoomNoS = New DataDynamics.ActiveReports.TextBox
        Me.txtSaledTelNoS = New DataDynamics.ActiveReports.TextBox
        Me.txtSaledTel_InSideNoS = New DataDynamics.ActiveReports.TextBox
        Me.txtSaledTel_FaxNoS = New DataDynamics.ActiveReports.TextBox
        Me.lblDemo = New DataDynamics.ActiveReports.Label
        Me.txtBoughtBuillNameS = New DataDynamics.ActiveReports.TextBox
        Me.txtSaledKbn = New DataDynamics.ActiveReports.TextBox
        Me.txtSaledPrice = New DataDynamics.ActiveReports.TextBox
        Me.txtSaledCutomerAdrs = New DataDynamics.ActiveReports.TextBox
        Me.txtSaledCutomerName = New DataDynamics.ActiveReports.TextBox
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
        Me.ReportInfo = New DataDynamics.ActiveReports.ReportInfo
        Me.lblInfo = New DataDynamics.ActiveReports.Label
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBoughtDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSaledDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label61, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label62, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label65, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label67, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label66, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIdKey, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoughtPostNoS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSaledTel_CellNoS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoughtCustomerStaffNameS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoughtTel_CellNoS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoughtCustomerGroupNameS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoughtCutomerNameS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoughtKbnCustomer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKakuninMethod1S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoughtPriceS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSuryoS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoushtNotes12S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSaledPostNoS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSaledCustomerGroupNameS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSaledCustomerStaffNameS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoushtNotes10S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoushtNotes11S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoushtNotes9S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoushtNotes8S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoushtNotes7S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSaledCustomerCdS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoushtNotes6S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSaledDateS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSaledKbnS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSaledPriceS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoushtNotes5S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoushtNotes4S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoushtNotes3S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoushtNotes2S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoughtName4S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoughtName3S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoughtName2S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoughtName1S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoughtKbnS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoughtDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoughtKbn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoughtName1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoushtNotes1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSuryo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoughtPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKakuninMethod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoughtCutomerAdrs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoughtCutomerName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoughtAge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoughtKindOfWork, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSaledDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoughtDateS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoushtNotes1S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKakuninMethod2S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoughtCustomerCd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoughtPrefNameS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoughtCityNameS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoughtChoikiNameS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoughtBanchiS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtoughtBuillNameS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoughtRoomNoS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoughtTelNoS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoughtTel_InSideNoS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoughtTel_FaxNoS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoughtKindOfWorkS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoughtAgeS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSaledKbnCustomerS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSaledCutomerNameS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSaledPrefNameS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSaledCityNameS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSaledChoikiNameS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSaledBanchiS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSaledBuillNameS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSaledRoomNoS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSaledTelNoS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSaledTel_InSideNoS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSaledTel_FaxNoS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDemo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoughtBuillNameS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSaledKbn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSaledPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSaledCutomerAdrs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSaledCutomerName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.CanGrow = False
        Me.PageHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblTitle, Me.Label12, Me.Label1, Me.lblBoughtDate, Me.Label3, Me.Label13, Me.Label14, Me.Label15, Me.Label16, Me.Label17, Me.Label18, Me.Label20, Me.Label22, Me.Label24, Me.Label26, Me.lblSaledDate, Me.Label61, Me.Label62, Me.Label65, Me.Label67, Me.Label4, Me.Label66, Me.ReportInfo, Me.lblInfo})
        Me.PageHeader.Height = 1.0!
        Me.PageHeader.Name = "PageHeader"
        '
        'lblTitle
        '
        Me.lblTitle.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTitle.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTitle.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTitle.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTitle.Border.RightColor = System.Drawing.Color.Black
        Me.lblTitle.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTitle.Border.TopColor = System.Drawing.Color.Black
        Me.lblTitle.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTitle.Height = 0.3!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 0.0!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "color: Black; text-align: center; font-weight: bold; font-size: 16pt; font-family:" & _
            " ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.lblTitle.Text = "古　物　台　帳"
        Me.lblTitle.Top = 0.0!
        Me.lblTitle.Width = 10.6!
        '
        'Label12
        '
        Me.Label12.Border.BottomColor = System.Drawing.Color.Black
        Me.Label12.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label12.Border.LeftColor = System.Drawing.Color.Black
        Me.Label12.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label12.Border.RightColor = System.Drawing.Color.Black
        Me.Label12.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label12.Border.TopColor = System.Drawing.Color.Black
        Me.Label12.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label12.Height = 0.2!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 0.0!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "text-align: center; font-weight: normal; font-size: 9pt; font-family: ＭＳ Ｐゴシッ" & _
            "ク; vertical-align: middle; "
        Me.Label12.Text = "受入れ"
        Me.Label12.Top = 0.4!
        Me.Label12.Width = 7.9!
        '
        'Label1
        '
        Me.Label1.Border.BottomColor = System.Drawing.Color.Black
        Me.Label1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label1.Border.LeftColor = System.Drawing.Color.Black
        Me.Label1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label1.Border.RightColor = System.Drawing.Color.Black
        Me.Label1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label1.Border.TopColor = System.Drawing.Color.Black
        Me.Label1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label1.Height = 0.2!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 7.9!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "text-align: center; font-weight: normal; font-size: 9pt; font-family: ＭＳ Ｐゴシッ" & _
            "ク; vertical-align: middle; "
        Me.Label1.Text = "払出し"
        Me.Label1.Top = 0.4!
        Me.Label1.Width = 3.2!
        '
        'lblBoughtDate
        '
        Me.lblBoughtDate.Border.BottomColor = System.Drawing.Color.Black
        Me.lblBoughtDate.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblBoughtDate.Border.LeftColor = System.Drawing.Color.Black
        Me.lblBoughtDate.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblBoughtDate.Border.RightColor = System.Drawing.Color.Black
        Me.lblBoughtDate.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblBoughtDate.Border.TopColor = System.Drawing.Color.Black
        Me.lblBoughtDate.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblBoughtDate.Height = 0.4!
        Me.lblBoughtDate.HyperLink = Nothing
        Me.lblBoughtDate.Left = 0.0!
        Me.lblBoughtDate.Name = "lblBoughtDate"
        Me.lblBoughtDate.Style = "text-align: center; font-weight: normal; font-size: 8.5pt; font-family: ＭＳ Ｐゴシ" & _
            "ック; vertical-align: middle; "
        Me.lblBoughtDate.Text = "年月日"
        Me.lblBoughtDate.Top = 0.6!
        Me.lblBoughtDate.Width = 0.3!
        '
        'Label3
        '
        Me.Label3.Border.BottomColor = System.Drawing.Color.Black
        Me.Label3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label3.Border.LeftColor = System.Drawing.Color.Black
        Me.Label3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label3.Border.RightColor = System.Drawing.Color.Black
        Me.Label3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label3.Border.TopColor = System.Drawing.Color.Black
        Me.Label3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label3.Height = 0.4!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 0.3!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "text-align: center; font-weight: normal; font-size: 8.5pt; font-family: ＭＳ Ｐゴシッ" & _
            "ク; vertical-align: middle; "
        Me.Label3.Text = "区別"
        Me.Label3.Top = 0.6!
        Me.Label3.Width = 0.3!
        '
        'Label13
        '
        Me.Label13.Border.BottomColor = System.Drawing.Color.Black
        Me.Label13.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label13.Border.LeftColor = System.Drawing.Color.Black
        Me.Label13.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label13.Border.RightColor = System.Drawing.Color.Black
        Me.Label13.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label13.Border.TopColor = System.Drawing.Color.Black
        Me.Label13.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label13.Height = 0.2!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 0.6!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "text-align: center; font-weight: normal; font-size: 9pt; font-family: ＭＳ Ｐゴシッ" & _
            "ク; vertical-align: middle; "
        Me.Label13.Text = "取　引　し　た　古　物"
        Me.Label13.Top = 0.6!
        Me.Label13.Width = 3.1!
        '
        'Label14
        '
        Me.Label14.Border.BottomColor = System.Drawing.Color.Black
        Me.Label14.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label14.Border.LeftColor = System.Drawing.Color.Black
        Me.Label14.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label14.Border.RightColor = System.Drawing.Color.Black
        Me.Label14.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label14.Border.TopColor = System.Drawing.Color.Black
        Me.Label14.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label14.Height = 0.2!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 1.7!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "text-align: center; font-weight: normal; font-size: 9pt; font-family: ＭＳ Ｐゴシッ" & _
            "ク; vertical-align: middle; "
        Me.Label14.Text = "特　　徴"
        Me.Label14.Top = 0.8!
        Me.Label14.Width = 1.4!
        '
        'Label15
        '
        Me.Label15.Border.BottomColor = System.Drawing.Color.Black
        Me.Label15.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label15.Border.LeftColor = System.Drawing.Color.Black
        Me.Label15.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label15.Border.RightColor = System.Drawing.Color.Black
        Me.Label15.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label15.Border.TopColor = System.Drawing.Color.Black
        Me.Label15.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label15.Height = 0.2!
        Me.Label15.HyperLink = Nothing
        Me.Label15.Left = 3.1!
        Me.Label15.Name = "Label15"
        Me.Label15.Style = "text-align: center; font-weight: normal; font-size: 5.5pt; font-family: ＭＳ Ｐゴシッ" & _
            "ク; vertical-align: middle; "
        Me.Label15.Text = "数量"
        Me.Label15.Top = 0.8!
        Me.Label15.Width = 0.2!
        '
        'Label16
        '
        Me.Label16.Border.BottomColor = System.Drawing.Color.Black
        Me.Label16.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label16.Border.LeftColor = System.Drawing.Color.Black
        Me.Label16.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label16.Border.RightColor = System.Drawing.Color.Black
        Me.Label16.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label16.Border.TopColor = System.Drawing.Color.Black
        Me.Label16.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label16.Height = 0.2!
        Me.Label16.HyperLink = Nothing
        Me.Label16.Left = 3.3!
        Me.Label16.Name = "Label16"
        Me.Label16.Style = "text-align: center; font-weight: normal; font-size: 9pt; font-family: ＭＳ Ｐゴシッ" & _
            "ク; vertical-align: middle; "
        Me.Label16.Text = "代価(\)"
        Me.Label16.Top = 0.8!
        Me.Label16.Width = 0.6!
        '
        'Label17
        '
        Me.Label17.Border.BottomColor = System.Drawing.Color.Black
        Me.Label17.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label17.Border.LeftColor = System.Drawing.Color.Black
        Me.Label17.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label17.Border.RightColor = System.Drawing.Color.Black
        Me.Label17.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label17.Border.TopColor = System.Drawing.Color.Black
        Me.Label17.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label17.Height = 0.4!
        Me.Label17.HyperLink = Nothing
        Me.Label17.Left = 3.9!
        Me.Label17.Name = "Label17"
        Me.Label17.Style = "text-align: center; font-weight: normal; font-size: 9pt; font-family: ＭＳ Ｐゴシッ" & _
            "ク; vertical-align: middle; "
        Me.Label17.Text = "確認方法"
        Me.Label17.Top = 0.6!
        Me.Label17.Width = 0.7!
        '
        'Label18
        '
        Me.Label18.Border.BottomColor = System.Drawing.Color.Black
        Me.Label18.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label18.Border.LeftColor = System.Drawing.Color.Black
        Me.Label18.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label18.Border.RightColor = System.Drawing.Color.Black
        Me.Label18.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label18.Border.TopColor = System.Drawing.Color.Black
        Me.Label18.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label18.Height = 0.2!
        Me.Label18.HyperLink = Nothing
        Me.Label18.Left = 4.6!
        Me.Label18.Name = "Label18"
        Me.Label18.Style = "text-align: center; font-weight: normal; font-size: 9pt; font-family: ＭＳ Ｐゴシッ" & _
            "ク; vertical-align: middle; "
        Me.Label18.Text = "取　引　の　相　手　方"
        Me.Label18.Top = 0.6!
        Me.Label18.Width = 3.3!
        '
        'Label20
        '
        Me.Label20.Border.BottomColor = System.Drawing.Color.Black
        Me.Label20.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label20.Border.LeftColor = System.Drawing.Color.Black
        Me.Label20.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label20.Border.RightColor = System.Drawing.Color.Black
        Me.Label20.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label20.Border.TopColor = System.Drawing.Color.Black
        Me.Label20.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label20.Height = 0.2!
        Me.Label20.HyperLink = Nothing
        Me.Label20.Left = 4.6!
        Me.Label20.Name = "Label20"
        Me.Label20.Style = "text-align: center; font-weight: normal; font-size: 9pt; font-family: ＭＳ Ｐゴシッ" & _
            "ク; vertical-align: middle; "
        Me.Label20.Text = "住　　所"
        Me.Label20.Top = 0.8!
        Me.Label20.Width = 1.6!
        '
        'Label22
        '
        Me.Label22.Border.BottomColor = System.Drawing.Color.Black
        Me.Label22.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label22.Border.LeftColor = System.Drawing.Color.Black
        Me.Label22.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label22.Border.RightColor = System.Drawing.Color.Black
        Me.Label22.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label22.Border.TopColor = System.Drawing.Color.Black
        Me.Label22.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label22.Height = 0.2!
        Me.Label22.HyperLink = Nothing
        Me.Label22.Left = 6.2!
        Me.Label22.Name = "Label22"
        Me.Label22.Style = "text-align: center; font-weight: normal; font-size: 9pt; font-family: ＭＳ Ｐゴシッ" & _
            "ク; vertical-align: middle; "
        Me.Label22.Text = "氏　　名"
        Me.Label22.Top = 0.8!
        Me.Label22.Width = 0.8!
        '
        'Label24
        '
        Me.Label24.Border.BottomColor = System.Drawing.Color.Black
        Me.Label24.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label24.Border.LeftColor = System.Drawing.Color.Black
        Me.Label24.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label24.Border.RightColor = System.Drawing.Color.Black
        Me.Label24.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label24.Border.TopColor = System.Drawing.Color.Black
        Me.Label24.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label24.Height = 0.2!
        Me.Label24.HyperLink = Nothing
        Me.Label24.Left = 7.0!
        Me.Label24.Name = "Label24"
        Me.Label24.Style = "text-align: center; font-weight: normal; font-size: 5.5pt; font-family: ＭＳ Ｐゴシッ" & _
            "ク; vertical-align: middle; "
        Me.Label24.Text = "年齢"
        Me.Label24.Top = 0.8!
        Me.Label24.Width = 0.2!
        '
        'Label26
        '
        Me.Label26.Border.BottomColor = System.Drawing.Color.Black
        Me.Label26.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label26.Border.LeftColor = System.Drawing.Color.Black
        Me.Label26.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label26.Border.RightColor = System.Drawing.Color.Black
        Me.Label26.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label26.Border.TopColor = System.Drawing.Color.Black
        Me.Label26.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label26.Height = 0.2!
        Me.Label26.HyperLink = Nothing
        Me.Label26.Left = 7.2!
        Me.Label26.Name = "Label26"
        Me.Label26.Style = "text-align: center; font-weight: normal; font-size: 9pt; font-family: ＭＳ Ｐゴシッ" & _
            "ク; vertical-align: middle; "
        Me.Label26.Text = "職　業"
        Me.Label26.Top = 0.8!
        Me.Label26.Width = 0.7!
        '
        'lblSaledDate
        '
        Me.lblSaledDate.Border.BottomColor = System.Drawing.Color.Black
        Me.lblSaledDate.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblSaledDate.Border.LeftColor = System.Drawing.Color.Black
        Me.lblSaledDate.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblSaledDate.Border.RightColor = System.Drawing.Color.Black
        Me.lblSaledDate.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSaledDate.Border.TopColor = System.Drawing.Color.Black
        Me.lblSaledDate.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblSaledDate.Height = 0.4!
        Me.lblSaledDate.HyperLink = Nothing
        Me.lblSaledDate.Left = 7.9!
        Me.lblSaledDate.Name = "lblSaledDate"
        Me.lblSaledDate.Style = "text-align: center; font-weight: normal; font-size: 8.5pt; font-family: ＭＳ Ｐゴシ" & _
            "ック; vertical-align: middle; "
        Me.lblSaledDate.Text = "年月日"
        Me.lblSaledDate.Top = 0.6!
        Me.lblSaledDate.Width = 0.3!
        '
        'Label61
        '
        Me.Label61.Border.BottomColor = System.Drawing.Color.Black
        Me.Label61.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label61.Border.LeftColor = System.Drawing.Color.Black
        Me.Label61.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label61.Border.RightColor = System.Drawing.Color.Black
        Me.Label61.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label61.Border.TopColor = System.Drawing.Color.Black
        Me.Label61.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label61.Height = 0.4!
        Me.Label61.HyperLink = Nothing
        Me.Label61.Left = 8.2!
        Me.Label61.Name = "Label61"
        Me.Label61.Style = "text-align: center; font-weight: normal; font-size: 8.5pt; font-family: ＭＳ Ｐゴシ" & _
            "ック; vertical-align: middle; "
        Me.Label61.Text = "区分"
        Me.Label61.Top = 0.6!
        Me.Label61.Width = 0.3!
        '
        'Label62
        '
        Me.Label62.Border.BottomColor = System.Drawing.Color.Black
        Me.Label62.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label62.Border.LeftColor = System.Drawing.Color.Black
        Me.Label62.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label62.Border.RightColor = System.Drawing.Color.Black
        Me.Label62.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label62.Border.TopColor = System.Drawing.Color.Black
        Me.Label62.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label62.Height = 0.4!
        Me.Label62.HyperLink = Nothing
        Me.Label62.Left = 8.5!
        Me.Label62.Name = "Label62"
        Me.Label62.Style = "text-align: center; font-weight: normal; font-size: 9pt; font-family: ＭＳ Ｐゴシッ" & _
            "ク; vertical-align: middle; "
        Me.Label62.Text = "代価(\)"
        Me.Label62.Top = 0.6!
        Me.Label62.Width = 0.6!
        '
        'Label65
        '
        Me.Label65.Border.BottomColor = System.Drawing.Color.Black
        Me.Label65.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label65.Border.LeftColor = System.Drawing.Color.Black
        Me.Label65.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label65.Border.RightColor = System.Drawing.Color.Black
        Me.Label65.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label65.Border.TopColor = System.Drawing.Color.Black
        Me.Label65.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label65.Height = 0.2!
        Me.Label65.HyperLink = Nothing
        Me.Label65.Left = 9.1!
        Me.Label65.Name = "Label65"
        Me.Label65.Style = "text-align: center; font-weight: normal; font-size: 9pt; font-family: ＭＳ Ｐゴシッ" & _
            "ク; vertical-align: middle; "
        Me.Label65.Text = "取　引　の　相　手　方"
        Me.Label65.Top = 0.6!
        Me.Label65.Width = 2.0!
        '
        'Label67
        '
        Me.Label67.Border.BottomColor = System.Drawing.Color.Black
        Me.Label67.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label67.Border.LeftColor = System.Drawing.Color.Black
        Me.Label67.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label67.Border.RightColor = System.Drawing.Color.Black
        Me.Label67.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label67.Border.TopColor = System.Drawing.Color.Black
        Me.Label67.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label67.Height = 0.2!
        Me.Label67.HyperLink = Nothing
        Me.Label67.Left = 9.1!
        Me.Label67.Name = "Label67"
        Me.Label67.Style = "text-align: center; font-weight: normal; font-size: 9pt; font-family: ＭＳ Ｐゴシッ" & _
            "ク; vertical-align: middle; "
        Me.Label67.Text = "住　　所"
        Me.Label67.Top = 0.8!
        Me.Label67.Width = 1.3!
        '
        'Label4
        '
        Me.Label4.Border.BottomColor = System.Drawing.Color.Black
        Me.Label4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label4.Border.LeftColor = System.Drawing.Color.Black
        Me.Label4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label4.Border.RightColor = System.Drawing.Color.Black
        Me.Label4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label4.Border.TopColor = System.Drawing.Color.Black
        Me.Label4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label4.Height = 0.2!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 0.6!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "text-align: center; font-weight: normal; font-size: 9pt; font-family: ＭＳ Ｐゴシッ" & _
            "ク; vertical-align: middle; "
        Me.Label4.Text = "品目 (管理No)"
        Me.Label4.Top = 0.8!
        Me.Label4.Width = 1.1!
        '
        'Label66
        '
        Me.Label66.Border.BottomColor = System.Drawing.Color.Black
        Me.Label66.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label66.Border.LeftColor = System.Drawing.Color.Black
        Me.Label66.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label66.Border.RightColor = System.Drawing.Color.Black
        Me.Label66.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label66.Border.TopColor = System.Drawing.Color.Black
        Me.Label66.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label66.Height = 0.2!
        Me.Label66.HyperLink = Nothing
        Me.Label66.Left = 10.4!
        Me.Label66.Name = "Label66"
        Me.Label66.Style = "text-align: center; font-weight: normal; font-size: 9pt; font-family: ＭＳ Ｐゴシッ" & _
            "ク; vertical-align: middle; "
        Me.Label66.Text = "氏　　名"
        Me.Label66.Top = 0.8!
        Me.Label66.Width = 0.7!
        '
        'Detail
        '
        Me.Detail.CanGrow = False
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtBoughtAgeS, Me.txtSaledKbnCustomerS, Me.txtBoughtTel_InSideNoS, Me.txtBoushtNotes5S, Me.txtSaledPriceS, Me.shpDetailBack1, Me.txtIdKey, Me.txtBoughtPostNoS, Me.txtSaledTel_CellNoS, Me.txtBoughtCustomerStaffNameS, Me.txtBoughtTel_CellNoS, Me.txtBoughtCustomerGroupNameS, Me.txtBoughtCutomerNameS, Me.txtBoughtKbnCustomer, Me.txtKakuninMethod1S, Me.txtBoughtPriceS, Me.txtSuryoS, Me.txtBoushtNotes12S, Me.txtSaledPostNoS, Me.txtSaledCustomerGroupNameS, Me.txtSaledCustomerStaffNameS, Me.txtBoushtNotes10S, Me.txtBoushtNotes11S, Me.txtBoushtNotes9S, Me.txtBoushtNotes8S, Me.txtBoushtNotes7S, Me.txtSaledCustomerCdS, Me.txtBoushtNotes6S, Me.txtSaledDateS, Me.txtSaledKbnS, Me.txtBoushtNotes4S, Me.txtBoushtNotes3S, Me.txtBoushtNotes2S, Me.txtBoughtName4S, Me.txtBoughtName3S, Me.txtBoughtName2S, Me.txtBoughtName1S, Me.txtBoughtKbnS, Me.txtBoughtDate, Me.txtBoughtKbn, Me.txtBoughtName1, Me.txtBoushtNotes1, Me.txtSuryo, Me.txtBoughtPrice, Me.txtKakuninMethod, Me.txtBoughtCutomerAdrs, Me.txtBoughtCutomerName, Me.txtBoughtAge, Me.txtBoughtKindOfWork, Me.txtSaledDate, Me.txtBoughtDateS, Me.txtBoushtNotes1S, Me.txtKakuninMethod2S, Me.txtBoughtCustomerCd, Me.txtBoughtPrefNameS, Me.txtBoughtCityNameS, Me.txtBoughtChoikiNameS, Me.txtBoughtBanchiS, Me.txtoughtBuillNameS, Me.txtBoughtRoomNoS, Me.txtBoughtTelNoS, Me.txtBoughtTel_FaxNoS, Me.txtBoughtKindOfWorkS, Me.txtSaledCutomerNameS, Me.txtSaledPrefNameS, Me.txtSaledCityNameS, Me.txtSaledChoikiNameS, Me.txtSaledBanchiS, Me.txtSaledBuillNameS, Me.txtSaledRoomNoS, Me.txtSaledTelNoS, Me.txtSaledTel_InSideNoS, Me.txtSaledTel_FaxNoS, Me.lblDemo, Me.txtBoughtBuillNameS, Me.txtSaledKbn, Me.txtSaledPrice, Me.txtSaledCutomerAdrs, Me.txtSaledCutomerName})
        Me.Detail.Height = 0.6!
        Me.Detail.Name = "Detail"
        '
        'shpDetailBack1
        '
        Me.shpDetailBack1.Border.BottomColor = System.Drawing.Color.Black
        Me.shpDetailBack1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.shpDetailBack1.Border.LeftColor = System.Drawing.Color.Black
        Me.shpDetailBack1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.shpDetailBack1.Border.RightColor = System.Drawing.Color.Black
        Me.shpDetailBack1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.shpDetailBack1.Border.TopColor = System.Drawing.Color.Black
        Me.shpDetailBack1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.shpDetailBack1.Height = 0.6!
        Me.shpDetailBack1.Left = 0.0!
        Me.shpDetailBack1.LineStyle = DataDynamics.ActiveReports.LineStyle.Transparent
        Me.shpDetailBack1.Name = "shpDetailBack1"
        Me.shpDetailBack1.RoundingRadius = 0.0!
        Me.shpDetailBack1.Top = 0.0!
        Me.shpDetailBack1.Width = 11.1!
        '
        'txtIdKey
        '
        Me.txtIdKey.Border.BottomColor = System.Drawing.Color.Black
        Me.txtIdKey.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtIdKey.Border.LeftColor = System.Drawing.Color.Black
        Me.txtIdKey.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtIdKey.Border.RightColor = System.Drawing.Color.Black
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
    End Sub

#End Region

End Class
