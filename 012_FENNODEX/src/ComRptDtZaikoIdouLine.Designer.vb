<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ComRptDtZaikoIdouLine
    Inherits DataDynamics.ActiveReports.ActiveReport3

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ComRptDtZaikoIdouLine))
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.Category = New DataDynamics.ActiveReports.Label
        Me.lblTitle = New DataDynamics.ActiveReports.Label
        Me.lblPages = New DataDynamics.ActiveReports.Label
        Me.ReportInfo = New DataDynamics.ActiveReports.ReportInfo
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.lblSales = New DataDynamics.ActiveReports.Label
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.txtKubun_PH = New DataDynamics.ActiveReports.TextBox
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.txtNyuShukoDayV = New DataDynamics.ActiveReports.TextBox
        Me.txtBlcNo = New DataDynamics.ActiveReports.TextBox
        Me.txtOutBlanchNo = New DataDynamics.ActiveReports.TextBox
        Me.txtOutSokoNo = New DataDynamics.ActiveReports.TextBox
        Me.txtOutSokoView = New DataDynamics.ActiveReports.TextBox
        Me.txtInBlanchNo = New DataDynamics.ActiveReports.TextBox
        Me.txtInSokoNo = New DataDynamics.ActiveReports.TextBox
        Me.txtKanryoYoteiDay = New DataDynamics.ActiveReports.TextBox
        Me.txtAitesakiCd = New DataDynamics.ActiveReports.TextBox
        Me.txtOrderNo = New DataDynamics.ActiveReports.TextBox
        Me.txtOrderBlcNo = New DataDynamics.ActiveReports.TextBox
        Me.txtIdKey = New DataDynamics.ActiveReports.TextBox
        Me.txtShireNo = New DataDynamics.ActiveReports.TextBox
        Me.txtShireBlcNo = New DataDynamics.ActiveReports.TextBox
        Me.txtAiteView = New DataDynamics.ActiveReports.TextBox
        Me.txtShireTanka = New DataDynamics.ActiveReports.TextBox
        Me.txtKubun = New DataDynamics.ActiveReports.TextBox
        Me.txtCategoryId = New DataDynamics.ActiveReports.TextBox
        Me.txtSokoNo = New DataDynamics.ActiveReports.TextBox
        Me.txtBlanchNo = New DataDynamics.ActiveReports.TextBox
        Me.txtNotes = New DataDynamics.ActiveReports.TextBox
        Me.txtShireKakaku = New DataDynamics.ActiveReports.TextBox
        Me.txtIdKeyView = New DataDynamics.ActiveReports.TextBox
        Me.txtIdouSuV = New DataDynamics.ActiveReports.TextBox
        Me.txtNotesView = New DataDynamics.ActiveReports.TextBox
        Me.lblDemo = New DataDynamics.ActiveReports.Label
        Me.txtNyuShukoDay = New DataDynamics.ActiveReports.TextBox
        Me.txtHINMEI_HMF = New DataDynamics.ActiveReports.TextBox
        Me.txtHINMEI_MF = New DataDynamics.ActiveReports.TextBox
        Me.txtIdouSu = New DataDynamics.ActiveReports.TextBox
        Me.txtMAX_SHOSU = New DataDynamics.ActiveReports.TextBox
        Me.txtShiiresakiNm = New DataDynamics.ActiveReports.TextBox
        Me.txtShiiresakiCd = New DataDynamics.ActiveReports.TextBox
        Me.txtHanbaisakiNm = New DataDynamics.ActiveReports.TextBox
        Me.txtHan_CustomerCd = New DataDynamics.ActiveReports.TextBox
        Me.txtHenpinsakiNm = New DataDynamics.ActiveReports.TextBox
        Me.txtHenpinsakiCd = New DataDynamics.ActiveReports.TextBox
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
        Me.txtKubun_GH = New DataDynamics.ActiveReports.TextBox
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
        CType(Me.Category, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKubun_PH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNyuShukoDayV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBlcNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOutBlanchNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOutSokoNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOutSokoView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInBlanchNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInSokoNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKanryoYoteiDay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAitesakiCd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOrderNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOrderBlcNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIdKey, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShireNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShireBlcNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAiteView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShireTanka, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKubun, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCategoryId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSokoNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBlanchNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShireKakaku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIdKeyView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIdouSuV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNotesView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDemo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNyuShukoDay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHINMEI_HMF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHINMEI_MF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIdouSu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMAX_SHOSU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShiiresakiNm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShiiresakiCd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHanbaisakiNm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHan_CustomerCd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHenpinsakiNm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHenpinsakiCd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKubun_GH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Category, Me.lblTitle, Me.lblPages, Me.ReportInfo, Me.Label4, Me.lblSales, Me.Label1, Me.Label3, Me.txtKubun_PH})
        Me.PageHeader.Height = 0.6875!
        Me.PageHeader.Name = "PageHeader"
        '
        'Category
        '
        Me.Category.Border.BottomColor = System.Drawing.Color.Black
        Me.Category.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Category.Border.LeftColor = System.Drawing.Color.Black
        Me.Category.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Category.Border.RightColor = System.Drawing.Color.Black
        Me.Category.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Category.Border.TopColor = System.Drawing.Color.Black
        Me.Category.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Category.Height = 0.19!
        Me.Category.HyperLink = Nothing
        Me.Category.Left = 0.0!
        Me.Category.Name = "Category"
        Me.Category.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; fo" & _
            "nt-size: 9.75pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Category.Text = "入出庫日"
        Me.Category.Top = 0.5!
        Me.Category.Width = 0.8!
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
        Me.lblTitle.Height = 0.25!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 0.1!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-weight: bold; font-size: 14pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.lblTitle.Text = "Label3"
        Me.lblTitle.Top = 0.2!
        Me.lblTitle.Width = 9.0!
        '
        'lblPages
        '
        Me.lblPages.Border.BottomColor = System.Drawing.Color.Black
        Me.lblPages.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblPages.Border.LeftColor = System.Drawing.Color.Black
        Me.lblPages.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblPages.Border.RightColor = System.Drawing.Color.Black
        Me.lblPages.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblPages.Border.TopColor = System.Drawing.Color.Black
        Me.lblPages.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblPages.Height = 0.2!
        Me.lblPages.HyperLink = Nothing
        Me.lblPages.Left = 0.0!
        Me.lblPages.MultiLine = False
        Me.lblPages.Name = "lblPages"
        Me.lblPages.Style = "text-decoration: underline; text-align: left; font-size: 9.75pt; "
        Me.lblPages.Text = "Label3"
        Me.lblPages.Top = 0.0!
        Me.lblPages.Width = 7.5!
        '
        'ReportInfo
        '
        Me.ReportInfo.Border.BottomColor = System.Drawing.Color.Black
        Me.ReportInfo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.ReportInfo.Border.LeftColor = System.Drawing.Color.Black
        Me.ReportInfo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.ReportInfo.Border.RightColor = System.Drawing.Color.Black
        Me.ReportInfo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.ReportInfo.Border.TopColor = System.Drawing.Color.Black
        Me.ReportInfo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.ReportInfo.FormatString = "P.{PageNumber} / {PageCount}"
        Me.ReportInfo.Height = 0.2!
        Me.ReportInfo.Left = 7.25!
        Me.ReportInfo.Name = "ReportInfo"
        Me.ReportInfo.Style = "text-align: right; vertical-align: middle; "
        Me.ReportInfo.Top = 0.0!
        Me.ReportInfo.Width = 3.0!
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
        Me.Label4.Height = 0.19!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 0.8!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; fo" & _
            "nt-size: 9.75pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label4.Text = "CODE"
        Me.Label4.Top = 0.5!
        Me.Label4.Width = 0.5!
        '
        'lblSales
        '
        Me.lblSales.Border.BottomColor = System.Drawing.Color.Black
        Me.lblSales.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblSales.Border.LeftColor = System.Drawing.Color.Black
        Me.lblSales.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblSales.Border.RightColor = System.Drawing.Color.Black
        Me.lblSales.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSales.Border.TopColor = System.Drawing.Color.Black
        Me.lblSales.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblSales.Height = 0.19!
        Me.lblSales.HyperLink = Nothing
        Me.lblSales.Left = 1.3!
        Me.lblSales.Name = "lblSales"
        Me.lblSales.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; fo" & _
            "nt-size: 9.75pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.lblSales.Text = "品　　　　　名"
        Me.lblSales.Top = 0.5!
        Me.lblSales.Width = 4.0!
        '
        'Label1
        '
        Me.Label1.Border.BottomColor = System.Drawing.Color.Black
        Me.Label1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label1.Border.LeftColor = System.Drawing.Color.Black
        Me.Label1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label1.Border.RightColor = System.Drawing.Color.Black
        Me.Label1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label1.Border.TopColor = System.Drawing.Color.Black
        Me.Label1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label1.Height = 0.19!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 5.3!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; fo" & _
            "nt-size: 9.75pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label1.Text = "移動数"
        Me.Label1.Top = 0.5!
        Me.Label1.Width = 1.0!
        '
        'Label3
        '
        Me.Label3.Border.BottomColor = System.Drawing.Color.Black
        Me.Label3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label3.Border.LeftColor = System.Drawing.Color.Black
        Me.Label3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label3.Border.RightColor = System.Drawing.Color.Black
        Me.Label3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label3.Border.TopColor = System.Drawing.Color.Black
        Me.Label3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label3.Height = 0.19!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 6.3!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; fo" & _
            "nt-size: 9.75pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label3.Text = "備考"
        Me.Label3.Top = 0.5!
        Me.Label3.Width = 4.0!
        '
        'txtKubun_PH
        '
        Me.txtKubun_PH.Border.BottomColor = System.Drawing.Color.Black
        Me.txtKubun_PH.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKubun_PH.Border.LeftColor = System.Drawing.Color.Black
        Me.txtKubun_PH.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKubun_PH.Border.RightColor = System.Drawing.Color.Black
        Me.txtKubun_PH.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKubun_PH.Border.TopColor = System.Drawing.Color.Black
        Me.txtKubun_PH.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKubun_PH.Height = 0.125!
        Me.txtKubun_PH.Left = 6.625!
        Me.txtKubun_PH.Name = "txtKubun_PH"
        Me.txtKubun_PH.Style = "color: Blue; "
        Me.txtKubun_PH.Text = "TextBox1"
        Me.txtKubun_PH.Top = 0.0!
        Me.txtKubun_PH.Visible = False
        Me.txtKubun_PH.Width = 0.4!
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtNyuShukoDayV, Me.txtBlcNo, Me.txtOutBlanchNo, Me.txtOutSokoNo, Me.txtOutSokoView, Me.txtInBlanchNo, Me.txtInSokoNo, Me.txtKanryoYoteiDay, Me.txtAitesakiCd, Me.txtOrderNo, Me.txtOrderBlcNo, Me.txtIdKey, Me.txtShireNo, Me.txtShireBlcNo, Me.txtAiteView, Me.txtShireTanka, Me.txtKubun, Me.txtCategoryId, Me.txtSokoNo, Me.txtBlanchNo, Me.txtNotes, Me.txtShireKakaku, Me.txtIdKeyView, Me.txtIdouSuV, Me.txtNotesView, Me.lblDemo, Me.txtNyuShukoDay, Me.txtHINMEI_HMF, Me.txtHINMEI_MF, Me.txtIdouSu, Me.txtMAX_SHOSU, Me.txtShiiresakiNm, Me.txtShiiresakiCd, Me.txtHanbaisakiNm, Me.txtHan_CustomerCd, Me.txtHenpinsakiNm, Me.txtHenpinsakiCd})
        Me.Detail.Height = 0.2!
        Me.Detail.Name = "Detail"
        '
        'txtNyuShukoDayV
        '
        Me.txtNyuShukoDayV.Border.BottomColor = System.Drawing.Color.Black
        Me.txtNyuShukoDayV.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtNyuShukoDayV.Border.LeftColor = System.Drawing.Color.Black
        Me.txtNyuShukoDayV.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtNyuShukoDayV.Border.RightColor = System.Drawing.Color.Black
        Me.txtNyuShukoDayV.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNyuShukoDayV.Border.TopColor = System.Drawing.Color.Black
        Me.txtNyuShukoDayV.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtNyuShukoDayV.Height = 0.2!
        Me.txtNyuShukoDayV.Left = 0.0!
        Me.txtNyuShukoDayV.Name = "txtNyuShukoDayV"
        Me.txtNyuShukoDayV.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtNyuShukoDayV.Text = "yyyy/mm/dd"
        Me.txtNyuShukoDayV.Top = 0.0!
        Me.txtNyuShukoDayV.Width = 0.8!
        '
        'txtBlcNo
        '
        Me.txtBlcNo.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBlcNo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBlcNo.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBlcNo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBlcNo.Border.RightColor = System.Drawing.Color.Black
        Me.txtBlcNo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBlcNo.Border.TopColor = System.Drawing.Color.Black
        Me.txtBlcNo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBlcNo.CanGrow = False
        Me.txtBlcNo.Height = 0.2!
        Me.txtBlcNo.Left = 0.3125!
        Me.txtBlcNo.Name = "txtBlcNo"
        Me.txtBlcNo.Style = "font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtBlcNo.Text = "txtCityCd"
        Me.txtBlcNo.Top = 0.0!
        Me.txtBlcNo.Visible = False
        Me.txtBlcNo.Width = 0.2!
        '
        'txtOutBlanchNo
        '
        Me.txtOutBlanchNo.Border.BottomColor = System.Drawing.Color.Black
        Me.txtOutBlanchNo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtOutBlanchNo.Border.LeftColor = System.Drawing.Color.Black
        Me.txtOutBlanchNo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtOutBlanchNo.Border.RightColor = System.Drawing.Color.Black
        Me.txtOutBlanchNo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtOutBlanchNo.Border.TopColor = System.Drawing.Color.Black
        Me.txtOutBlanchNo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtOutBlanchNo.CanGrow = False
        Me.txtOutBlanchNo.Height = 0.2!
        Me.txtOutBlanchNo.Left = 1.0625!
        Me.txtOutBlanchNo.Name = "txtOutBlanchNo"
        Me.txtOutBlanchNo.Style = "font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtOutBlanchNo.Text = "txtPostNo"
        Me.txtOutBlanchNo.Top = 0.0!
        Me.txtOutBlanchNo.Visible = False
        Me.txtOutBlanchNo.Width = 0.2!
        '
        'txtOutSokoNo
        '
        Me.txtOutSokoNo.Border.BottomColor = System.Drawing.Color.Black
        Me.txtOutSokoNo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtOutSokoNo.Border.LeftColor = System.Drawing.Color.Black
        Me.txtOutSokoNo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtOutSokoNo.Border.RightColor = System.Drawing.Color.Black
        Me.txtOutSokoNo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtOutSokoNo.Border.TopColor = System.Drawing.Color.Black
        Me.txtOutSokoNo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtOutSokoNo.CanGrow = False
        Me.txtOutSokoNo.Height = 0.2!
        Me.txtOutSokoNo.Left = 1.25!
        Me.txtOutSokoNo.Name = "txtOutSokoNo"
        Me.txtOutSokoNo.Style = "font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtOutSokoNo.Text = "txtChoikiName"
        Me.txtOutSokoNo.Top = 0.0!
        Me.txtOutSokoNo.Visible = False
        Me.txtOutSokoNo.Width = 0.2!
        '
        'txtOutSokoView
        '
        Me.txtOutSokoView.Border.BottomColor = System.Drawing.Color.Black
        Me.txtOutSokoView.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtOutSokoView.Border.LeftColor = System.Drawing.Color.Black
        Me.txtOutSokoView.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtOutSokoView.Border.RightColor = System.Drawing.Color.Black
        Me.txtOutSokoView.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtOutSokoView.Border.TopColor = System.Drawing.Color.Black
        Me.txtOutSokoView.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtOutSokoView.CanGrow = False
        Me.txtOutSokoView.Height = 0.2!
        Me.txtOutSokoView.Left = 1.4375!
        Me.txtOutSokoView.Name = "txtOutSokoView"
        Me.txtOutSokoView.Style = "font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtOutSokoView.Text = "Banchi"
        Me.txtOutSokoView.Top = 0.0!
        Me.txtOutSokoView.Visible = False
        Me.txtOutSokoView.Width = 0.2!
        '
        'txtInBlanchNo
        '
        Me.txtInBlanchNo.Border.BottomColor = System.Drawing.Color.Black
        Me.txtInBlanchNo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtInBlanchNo.Border.LeftColor = System.Drawing.Color.Black
        Me.txtInBlanchNo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtInBlanchNo.Border.RightColor = System.Drawing.Color.Black
        Me.txtInBlanchNo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtInBlanchNo.Border.TopColor = System.Drawing.Color.Black
        Me.txtInBlanchNo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtInBlanchNo.CanGrow = False
        Me.txtInBlanchNo.Height = 0.2!
        Me.txtInBlanchNo.Left = 1.625!
        Me.txtInBlanchNo.Name = "txtInBlanchNo"
        Me.txtInBlanchNo.Style = "font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtInBlanchNo.Text = "BuillName"
        Me.txtInBlanchNo.Top = 0.0!
        Me.txtInBlanchNo.Visible = False
        Me.txtInBlanchNo.Width = 0.2!
        '
        'txtInSokoNo
        '
        Me.txtInSokoNo.Border.BottomColor = System.Drawing.Color.Black
        Me.txtInSokoNo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtInSokoNo.Border.LeftColor = System.Drawing.Color.Black
        Me.txtInSokoNo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtInSokoNo.Border.RightColor = System.Drawing.Color.Black
        Me.txtInSokoNo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtInSokoNo.Border.TopColor = System.Drawing.Color.Black
        Me.txtInSokoNo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtInSokoNo.CanGrow = False
        Me.txtInSokoNo.Height = 0.2!
        Me.txtInSokoNo.Left = 1.8125!
        Me.txtInSokoNo.Name = "txtInSokoNo"
        Me.txtInSokoNo.Style = "font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtInSokoNo.Text = "RoomNo"
        Me.txtInSokoNo.Top = 0.0!
        Me.txtInSokoNo.Visible = False
        Me.txtInSokoNo.Width = 0.2!
        '
        'txtKanryoYoteiDay
        '
        Me.txtKanryoYoteiDay.Border.BottomColor = System.Drawing.Color.Black
        Me.txtKanryoYoteiDay.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKanryoYoteiDay.Border.LeftColor = System.Drawing.Color.Black
        Me.txtKanryoYoteiDay.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKanryoYoteiDay.Border.RightColor = System.Drawing.Color.Black
        Me.txtKanryoYoteiDay.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKanryoYoteiDay.Border.TopColor = System.Drawing.Color.Black
        Me.txtKanryoYoteiDay.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKanryoYoteiDay.CanGrow = False
        Me.txtKanryoYoteiDay.Height = 0.2!
        Me.txtKanryoYoteiDay.Left = 2.0!
        Me.txtKanryoYoteiDay.Name = "txtKanryoYoteiDay"
        Me.txtKanryoYoteiDay.Style = "font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtKanryoYoteiDay.Text = "txtDANTAI_NM"
        Me.txtKanryoYoteiDay.Top = 0.0!
        Me.txtKanryoYoteiDay.Visible = False
        Me.txtKanryoYoteiDay.Width = 0.2!
        '
        'txtAitesakiCd
        '
        Me.txtAitesakiCd.Border.BottomColor = System.Drawing.Color.Black
        Me.txtAitesakiCd.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAitesakiCd.Border.LeftColor = System.Drawing.Color.Black
        Me.txtAitesakiCd.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAitesakiCd.Border.RightColor = System.Drawing.Color.Black
        Me.txtAitesakiCd.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAitesakiCd.Border.TopColor = System.Drawing.Color.Black
        Me.txtAitesakiCd.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAitesakiCd.CanGrow = False
        Me.txtAitesakiCd.Height = 0.2!
        Me.txtAitesakiCd.Left = 2.188!
        Me.txtAitesakiCd.Name = "txtAitesakiCd"
        Me.txtAitesakiCd.Style = "color: Red; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtAitesakiCd.Text = "txtCutomerName"
        Me.txtAitesakiCd.Top = 0.0!
        Me.txtAitesakiCd.Visible = False
        Me.txtAitesakiCd.Width = 0.2!
        '
        'txtOrderNo
        '
        Me.txtOrderNo.Border.BottomColor = System.Drawing.Color.Black
        Me.txtOrderNo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtOrderNo.Border.LeftColor = System.Drawing.Color.Black
        Me.txtOrderNo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtOrderNo.Border.RightColor = System.Drawing.Color.Black
        Me.txtOrderNo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtOrderNo.Border.TopColor = System.Drawing.Color.Black
        Me.txtOrderNo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtOrderNo.CanGrow = False
        Me.txtOrderNo.Height = 0.2!
        Me.txtOrderNo.Left = 2.375!
        Me.txtOrderNo.Name = "txtOrderNo"
        Me.txtOrderNo.Style = "font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtOrderNo.Text = "CustomerStaffName"
        Me.txtOrderNo.Top = 0.0!
        Me.txtOrderNo.Visible = False
        Me.txtOrderNo.Width = 0.2!
        '
        'txtOrderBlcNo
        '
        Me.txtOrderBlcNo.Border.BottomColor = System.Drawing.Color.Black
        Me.txtOrderBlcNo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtOrderBlcNo.Border.LeftColor = System.Drawing.Color.Black
        Me.txtOrderBlcNo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtOrderBlcNo.Border.RightColor = System.Drawing.Color.Black
        Me.txtOrderBlcNo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtOrderBlcNo.Border.TopColor = System.Drawing.Color.Black
        Me.txtOrderBlcNo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtOrderBlcNo.CanGrow = False
        Me.txtOrderBlcNo.Height = 0.2!
        Me.txtOrderBlcNo.Left = 2.625!
        Me.txtOrderBlcNo.Name = "txtOrderBlcNo"
        Me.txtOrderBlcNo.Style = "font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtOrderBlcNo.Text = "CustomerGroupName"
        Me.txtOrderBlcNo.Top = 0.0!
        Me.txtOrderBlcNo.Visible = False
        Me.txtOrderBlcNo.Width = 0.2!
        '
        'txtIdKey
        '
        Me.txtIdKey.Border.BottomColor = System.Drawing.Color.Black
        Me.txtIdKey.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtIdKey.Border.LeftColor = System.Drawing.Color.Black
        Me.txtIdKey.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtIdKey.Border.RightColor = System.Drawing.Color.Black
        Me.txtIdKey.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtIdKey.Border.TopColor = System.Drawing.Color.Black
        Me.txtIdKey.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtIdKey.DataField = "DTL_CD"
        Me.txtIdKey.Height = 0.2!
        Me.txtIdKey.Left = 0.8!
        Me.txtIdKey.Name = "txtIdKey"
        Me.txtIdKey.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtIdKey.Text = "00000"
        Me.txtIdKey.Top = 0.0!
        Me.txtIdKey.Width = 0.5!
        '
        'txtShireNo
        '
        Me.txtShireNo.Border.BottomColor = System.Drawing.Color.Black
        Me.txtShireNo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShireNo.Border.LeftColor = System.Drawing.Color.Black
        Me.txtShireNo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShireNo.Border.RightColor = System.Drawing.Color.Black
        Me.txtShireNo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShireNo.Border.TopColor = System.Drawing.Color.Black
        Me.txtShireNo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShireNo.CanGrow = False
        Me.txtShireNo.Height = 0.2!
        Me.txtShireNo.Left = 2.8125!
        Me.txtShireNo.Name = "txtShireNo"
        Me.txtShireNo.Style = "font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtShireNo.Text = "CustomerGroupName"
        Me.txtShireNo.Top = 0.0!
        Me.txtShireNo.Visible = False
        Me.txtShireNo.Width = 0.2!
        '
        'txtShireBlcNo
        '
        Me.txtShireBlcNo.Border.BottomColor = System.Drawing.Color.Black
        Me.txtShireBlcNo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShireBlcNo.Border.LeftColor = System.Drawing.Color.Black
        Me.txtShireBlcNo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShireBlcNo.Border.RightColor = System.Drawing.Color.Black
        Me.txtShireBlcNo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShireBlcNo.Border.TopColor = System.Drawing.Color.Black
        Me.txtShireBlcNo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShireBlcNo.CanGrow = False
        Me.txtShireBlcNo.Height = 0.2!
        Me.txtShireBlcNo.Left = 3.0!
        Me.txtShireBlcNo.Name = "txtShireBlcNo"
        Me.txtShireBlcNo.Style = "font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtShireBlcNo.Text = "CustomerGroupName"
        Me.txtShireBlcNo.Top = 0.0!
        Me.txtShireBlcNo.Visible = False
        Me.txtShireBlcNo.Width = 0.2!
        '
        'txtAiteView
        '
        Me.txtAiteView.Border.BottomColor = System.Drawing.Color.Black
        Me.txtAiteView.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAiteView.Border.LeftColor = System.Drawing.Color.Black
        Me.txtAiteView.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAiteView.Border.RightColor = System.Drawing.Color.Black
        Me.txtAiteView.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAiteView.Border.TopColor = System.Drawing.Color.Black
        Me.txtAiteView.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAiteView.CanGrow = False
        Me.txtAiteView.Height = 0.2!
        Me.txtAiteView.Left = 3.375!
        Me.txtAiteView.Name = "txtAiteView"
        Me.txtAiteView.Style = "font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtAiteView.Text = "CustomerGroupName"
        Me.txtAiteView.Top = 0.0!
        Me.txtAiteView.Visible = False
        Me.txtAiteView.Width = 0.2!
        '
        'txtShireTanka
        '
        Me.txtShireTanka.Border.BottomColor = System.Drawing.Color.Black
        Me.txtShireTanka.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShireTanka.Border.LeftColor = System.Drawing.Color.Black
        Me.txtShireTanka.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShireTanka.Border.RightColor = System.Drawing.Color.Black
        Me.txtShireTanka.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShireTanka.Border.TopColor = System.Drawing.Color.Black
        Me.txtShireTanka.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShireTanka.CanGrow = False
        Me.txtShireTanka.Height = 0.2!
        Me.txtShireTanka.Left = 3.5625!
        Me.txtShireTanka.Name = "txtShireTanka"
        Me.txtShireTanka.Style = "font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtShireTanka.Text = "CustomerGroupName"
        Me.txtShireTanka.Top = 0.0!
        Me.txtShireTanka.Visible = False
        Me.txtShireTanka.Width = 0.2!
        '
        'txtKubun
        '
        Me.txtKubun.Border.BottomColor = System.Drawing.Color.Black
        Me.txtKubun.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKubun.Border.LeftColor = System.Drawing.Color.Black
        Me.txtKubun.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKubun.Border.RightColor = System.Drawing.Color.Black
        Me.txtKubun.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKubun.Border.TopColor = System.Drawing.Color.Black
        Me.txtKubun.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKubun.CanGrow = False
        Me.txtKubun.Height = 0.2!
        Me.txtKubun.Left = 0.0!
        Me.txtKubun.Name = "txtKubun"
        Me.txtKubun.Style = "color: Blue; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtKubun.Text = "CustomerGroupName"
        Me.txtKubun.Top = 0.0!
        Me.txtKubun.Visible = False
        Me.txtKubun.Width = 0.4!
        '
        'txtCategoryId
        '
        Me.txtCategoryId.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCategoryId.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCategoryId.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCategoryId.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCategoryId.Border.RightColor = System.Drawing.Color.Black
        Me.txtCategoryId.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCategoryId.Border.TopColor = System.Drawing.Color.Black
        Me.txtCategoryId.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCategoryId.CanGrow = False
        Me.txtCategoryId.Height = 0.2!
        Me.txtCategoryId.Left = 6.625!
        Me.txtCategoryId.Name = "txtCategoryId"
        Me.txtCategoryId.Style = "font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtCategoryId.Text = "CustomerGroupName"
        Me.txtCategoryId.Top = 0.0!
        Me.txtCategoryId.Visible = False
        Me.txtCategoryId.Width = 0.2!
        '
        'txtSokoNo
        '
        Me.txtSokoNo.Border.BottomColor = System.Drawing.Color.Black
        Me.txtSokoNo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSokoNo.Border.LeftColor = System.Drawing.Color.Black
        Me.txtSokoNo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSokoNo.Border.RightColor = System.Drawing.Color.Black
        Me.txtSokoNo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSokoNo.Border.TopColor = System.Drawing.Color.Black
        Me.txtSokoNo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSokoNo.CanGrow = False
        Me.txtSokoNo.Height = 0.2!
        Me.txtSokoNo.Left = 6.4375!
        Me.txtSokoNo.Name = "txtSokoNo"
        Me.txtSokoNo.Style = "font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtSokoNo.Text = "CustomerGroupName"
        Me.txtSokoNo.Top = 0.0!
        Me.txtSokoNo.Visible = False
        Me.txtSokoNo.Width = 0.2!
        '
        'txtBlanchNo
        '
        Me.txtBlanchNo.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBlanchNo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBlanchNo.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBlanchNo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBlanchNo.Border.RightColor = System.Drawing.Color.Black
        Me.txtBlanchNo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBlanchNo.Border.TopColor = System.Drawing.Color.Black
        Me.txtBlanchNo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBlanchNo.CanGrow = False
        Me.txtBlanchNo.Height = 0.2!
        Me.txtBlanchNo.Left = 6.25!
        Me.txtBlanchNo.Name = "txtBlanchNo"
        Me.txtBlanchNo.Style = "font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtBlanchNo.Text = "CustomerGroupName"
        Me.txtBlanchNo.Top = 0.0!
        Me.txtBlanchNo.Visible = False
        Me.txtBlanchNo.Width = 0.2!
        '
        'txtNotes
        '
        Me.txtNotes.Border.BottomColor = System.Drawing.Color.Black
        Me.txtNotes.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNotes.Border.LeftColor = System.Drawing.Color.Black
        Me.txtNotes.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNotes.Border.RightColor = System.Drawing.Color.Black
        Me.txtNotes.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNotes.Border.TopColor = System.Drawing.Color.Black
        Me.txtNotes.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNotes.CanGrow = False
        Me.txtNotes.Height = 0.2!
        Me.txtNotes.Left = 6.0625!
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Style = "font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtNotes.Text = "CustomerGroupName"
        Me.txtNotes.Top = 0.0!
        Me.txtNotes.Visible = False
        Me.txtNotes.Width = 0.2!
        '
        'txtShireKakaku
        '
        Me.txtShireKakaku.Border.BottomColor = System.Drawing.Color.Black
        Me.txtShireKakaku.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShireKakaku.Border.LeftColor = System.Drawing.Color.Black
        Me.txtShireKakaku.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShireKakaku.Border.RightColor = System.Drawing.Color.Black
        Me.txtShireKakaku.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShireKakaku.Border.TopColor = System.Drawing.Color.Black
        Me.txtShireKakaku.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShireKakaku.CanGrow = False
        Me.txtShireKakaku.Height = 0.2!
        Me.txtShireKakaku.Left = 5.875!
        Me.txtShireKakaku.Name = "txtShireKakaku"
        Me.txtShireKakaku.Style = "font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtShireKakaku.Text = "CustomerGroupName"
        Me.txtShireKakaku.Top = 0.0!
        Me.txtShireKakaku.Visible = False
        Me.txtShireKakaku.Width = 0.2!
        '
        'txtIdKeyView
        '
        Me.txtIdKeyView.Border.BottomColor = System.Drawing.Color.Black
        Me.txtIdKeyView.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtIdKeyView.Border.LeftColor = System.Drawing.Color.Black
        Me.txtIdKeyView.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtIdKeyView.Border.RightColor = System.Drawing.Color.Black
        Me.txtIdKeyView.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtIdKeyView.Border.TopColor = System.Drawing.Color.Black
        Me.txtIdKeyView.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtIdKeyView.Height = 0.2!
        Me.txtIdKeyView.Left = 1.3!
        Me.txtIdKeyView.Name = "txtIdKeyView"
        Me.txtIdKeyView.Style = "font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtIdKeyView.Text = "txtIdKeyView"
        Me.txtIdKeyView.Top = 0.0!
        Me.txtIdKeyView.Width = 4.0!
        '
        'txtIdouSuV
        '
        Me.txtIdouSuV.Border.BottomColor = System.Drawing.Color.Black
        Me.txtIdouSuV.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtIdouSuV.Border.LeftColor = System.Drawing.Color.Black
        Me.txtIdouSuV.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtIdouSuV.Border.RightColor = System.Drawing.Color.Black
        Me.txtIdouSuV.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtIdouSuV.Border.TopColor = System.Drawing.Color.Black
        Me.txtIdouSuV.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtIdouSuV.Height = 0.2!
        Me.txtIdouSuV.Left = 5.3!
        Me.txtIdouSuV.Name = "txtIdouSuV"
        Me.txtIdouSuV.Style = "text-align: right; font-size: 10pt; font-family: ＭＳ Ｐゴシック; vertical-align: " & _
            "middle; "
        Me.txtIdouSuV.Text = "txtIdouSu"
        Me.txtIdouSuV.Top = 0.0!
        Me.txtIdouSuV.Width = 1.0!
        '
        'txtNotesView
        '
        Me.txtNotesView.Border.BottomColor = System.Drawing.Color.Black
        Me.txtNotesView.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtNotesView.Border.LeftColor = System.Drawing.Color.Black
        Me.txtNotesView.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtNotesView.Border.RightColor = System.Drawing.Color.Black
        Me.txtNotesView.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtNotesView.Border.TopColor = System.Drawing.Color.Black
        Me.txtNotesView.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtNotesView.Height = 0.2!
        Me.txtNotesView.Left = 6.3!
        Me.txtNotesView.Name = "txtNotesView"
        Me.txtNotesView.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle" & _
            "; "
        Me.txtNotesView.Text = "txtNotesView"
        Me.txtNotesView.Top = 0.0!
        Me.txtNotesView.Width = 4.0!
        '
        'lblDemo
        '
        Me.lblDemo.Border.BottomColor = System.Drawing.Color.Black
        Me.lblDemo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDemo.Border.LeftColor = System.Drawing.Color.Black
        Me.lblDemo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDemo.Border.RightColor = System.Drawing.Color.Black
        Me.lblDemo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDemo.Border.TopColor = System.Drawing.Color.Black
        Me.lblDemo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDemo.Height = 0.2!
        Me.lblDemo.HyperLink = Nothing
        Me.lblDemo.Left = 0.2!
        Me.lblDemo.Name = "lblDemo"
        Me.lblDemo.Style = "color: Red; text-align: center; font-weight: normal; font-size: 10pt; font-family:" & _
            " ＭＳ ゴシック; white-space: nowrap; vertical-align: middle; "
        Me.lblDemo.Text = "評　価　版　　評　価　版　　評　価　版　評　価　版　　評　価　版　　評　価　版　評　価　" & _
            "版　　評　価　版　　評　価　版　　評　価　版"
        Me.lblDemo.Top = 0.0!
        Me.lblDemo.Width = 9.8!
        '
        'txtNyuShukoDay
        '
        Me.txtNyuShukoDay.Border.BottomColor = System.Drawing.Color.Black
        Me.txtNyuShukoDay.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNyuShukoDay.Border.LeftColor = System.Drawing.Color.Black
        Me.txtNyuShukoDay.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNyuShukoDay.Border.RightColor = System.Drawing.Color.Black
        Me.txtNyuShukoDay.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNyuShukoDay.Border.TopColor = System.Drawing.Color.Black
        Me.txtNyuShukoDay.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNyuShukoDay.CanGrow = False
        Me.txtNyuShukoDay.DataField = "DTL_CD"
        Me.txtNyuShukoDay.Height = 0.2!
        Me.txtNyuShukoDay.Left = 1.3125!
        Me.txtNyuShukoDay.Name = "txtNyuShukoDay"
        Me.txtNyuShukoDay.Style = "color: Red; text-align: center; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-" & _
            "align: middle; "
        Me.txtNyuShukoDay.Text = "xx"
        Me.txtNyuShukoDay.Top = 0.0!
        Me.txtNyuShukoDay.Visible = False
        Me.txtNyuShukoDay.Width = 0.2!
        '
        'txtHINMEI_HMF
        '
        Me.txtHINMEI_HMF.Border.BottomColor = System.Drawing.Color.Black
        Me.txtHINMEI_HMF.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHINMEI_HMF.Border.LeftColor = System.Drawing.Color.Black
        Me.txtHINMEI_HMF.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHINMEI_HMF.Border.RightColor = System.Drawing.Color.Black
        Me.txtHINMEI_HMF.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHINMEI_HMF.Border.TopColor = System.Drawing.Color.Black
        Me.txtHINMEI_HMF.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHINMEI_HMF.CanGrow = False
        Me.txtHINMEI_HMF.Height = 0.2!
        Me.txtHINMEI_HMF.Left = 2.0!
        Me.txtHINMEI_HMF.Name = "txtHINMEI_HMF"
        Me.txtHINMEI_HMF.Style = "color: Red; text-align: center; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-" & _
            "align: middle; "
        Me.txtHINMEI_HMF.Text = "xx"
        Me.txtHINMEI_HMF.Top = 0.0!
        Me.txtHINMEI_HMF.Visible = False
        Me.txtHINMEI_HMF.Width = 0.2!
        '
        'txtHINMEI_MF
        '
        Me.txtHINMEI_MF.Border.BottomColor = System.Drawing.Color.Black
        Me.txtHINMEI_MF.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHINMEI_MF.Border.LeftColor = System.Drawing.Color.Black
        Me.txtHINMEI_MF.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHINMEI_MF.Border.RightColor = System.Drawing.Color.Black
        Me.txtHINMEI_MF.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHINMEI_MF.Border.TopColor = System.Drawing.Color.Black
        Me.txtHINMEI_MF.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHINMEI_MF.CanGrow = False
        Me.txtHINMEI_MF.DataField = "DTL_CD"
        Me.txtHINMEI_MF.Height = 0.2!
        Me.txtHINMEI_MF.Left = 2.375!
        Me.txtHINMEI_MF.Name = "txtHINMEI_MF"
        Me.txtHINMEI_MF.Style = "color: Red; text-align: center; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-" & _
            "align: middle; "
        Me.txtHINMEI_MF.Text = "xx"
        Me.txtHINMEI_MF.Top = 0.0!
        Me.txtHINMEI_MF.Visible = False
        Me.txtHINMEI_MF.Width = 0.2!
        '
        'txtIdouSu
        '
        Me.txtIdouSu.Border.BottomColor = System.Drawing.Color.Black
        Me.txtIdouSu.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtIdouSu.Border.LeftColor = System.Drawing.Color.Black
        Me.txtIdouSu.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtIdouSu.Border.RightColor = System.Drawing.Color.Black
        Me.txtIdouSu.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtIdouSu.Border.TopColor = System.Drawing.Color.Black
        Me.txtIdouSu.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtIdouSu.CanGrow = False
        Me.txtIdouSu.DataField = "DTL_CD"
        Me.txtIdouSu.Height = 0.2!
        Me.txtIdouSu.Left = 1.625!
        Me.txtIdouSu.Name = "txtIdouSu"
        Me.txtIdouSu.Style = "color: Red; text-align: center; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-" & _
            "align: middle; "
        Me.txtIdouSu.Text = "xx"
        Me.txtIdouSu.Top = 0.0!
        Me.txtIdouSu.Visible = False
        Me.txtIdouSu.Width = 0.2!
        '
        'txtMAX_SHOSU
        '
        Me.txtMAX_SHOSU.Border.BottomColor = System.Drawing.Color.Black
        Me.txtMAX_SHOSU.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtMAX_SHOSU.Border.LeftColor = System.Drawing.Color.Black
        Me.txtMAX_SHOSU.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtMAX_SHOSU.Border.RightColor = System.Drawing.Color.Black
        Me.txtMAX_SHOSU.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtMAX_SHOSU.Border.TopColor = System.Drawing.Color.Black
        Me.txtMAX_SHOSU.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtMAX_SHOSU.CanGrow = False
        Me.txtMAX_SHOSU.Height = 0.2!
        Me.txtMAX_SHOSU.Left = 7.4375!
        Me.txtMAX_SHOSU.Name = "txtMAX_SHOSU"
        Me.txtMAX_SHOSU.Style = "color: Red; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtMAX_SHOSU.Text = "CustomerGroupName"
        Me.txtMAX_SHOSU.Top = 0.0!
        Me.txtMAX_SHOSU.Visible = False
        Me.txtMAX_SHOSU.Width = 0.2!
        '
        'txtShiiresakiNm
        '
        Me.txtShiiresakiNm.Border.BottomColor = System.Drawing.Color.Black
        Me.txtShiiresakiNm.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShiiresakiNm.Border.LeftColor = System.Drawing.Color.Black
        Me.txtShiiresakiNm.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShiiresakiNm.Border.RightColor = System.Drawing.Color.Black
        Me.txtShiiresakiNm.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShiiresakiNm.Border.TopColor = System.Drawing.Color.Black
        Me.txtShiiresakiNm.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShiiresakiNm.CanGrow = False
        Me.txtShiiresakiNm.Height = 0.2!
        Me.txtShiiresakiNm.Left = 7.5!
        Me.txtShiiresakiNm.Name = "txtShiiresakiNm"
        Me.txtShiiresakiNm.Style = "color: Red; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtShiiresakiNm.Text = "CustomerGroupName"
        Me.txtShiiresakiNm.Top = 0.0!
        Me.txtShiiresakiNm.Visible = False
        Me.txtShiiresakiNm.Width = 0.2!
        '
        'txtShiiresakiCd
        '
        Me.txtShiiresakiCd.Border.BottomColor = System.Drawing.Color.Black
        Me.txtShiiresakiCd.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShiiresakiCd.Border.LeftColor = System.Drawing.Color.Black
        Me.txtShiiresakiCd.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShiiresakiCd.Border.RightColor = System.Drawing.Color.Black
        Me.txtShiiresakiCd.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShiiresakiCd.Border.TopColor = System.Drawing.Color.Black
        Me.txtShiiresakiCd.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShiiresakiCd.CanGrow = False
        Me.txtShiiresakiCd.Height = 0.2!
        Me.txtShiiresakiCd.Left = 7.5!
        Me.txtShiiresakiCd.Name = "txtShiiresakiCd"
        Me.txtShiiresakiCd.Style = "color: Red; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtShiiresakiCd.Text = "CustomerGroupName"
        Me.txtShiiresakiCd.Top = 0.0!
        Me.txtShiiresakiCd.Visible = False
        Me.txtShiiresakiCd.Width = 0.2!
        '
        'txtHanbaisakiNm
        '
        Me.txtHanbaisakiNm.Border.BottomColor = System.Drawing.Color.Black
        Me.txtHanbaisakiNm.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHanbaisakiNm.Border.LeftColor = System.Drawing.Color.Black
        Me.txtHanbaisakiNm.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHanbaisakiNm.Border.RightColor = System.Drawing.Color.Black
        Me.txtHanbaisakiNm.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHanbaisakiNm.Border.TopColor = System.Drawing.Color.Black
        Me.txtHanbaisakiNm.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHanbaisakiNm.CanGrow = False
        Me.txtHanbaisakiNm.Height = 0.2!
        Me.txtHanbaisakiNm.Left = 7.5!
        Me.txtHanbaisakiNm.Name = "txtHanbaisakiNm"
        Me.txtHanbaisakiNm.Style = "color: Red; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtHanbaisakiNm.Text = "CustomerGroupName"
        Me.txtHanbaisakiNm.Top = 0.0!
        Me.txtHanbaisakiNm.Visible = False
        Me.txtHanbaisakiNm.Width = 0.2!
        '
        'txtHan_CustomerCd
        '
        Me.txtHan_CustomerCd.Border.BottomColor = System.Drawing.Color.Black
        Me.txtHan_CustomerCd.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHan_CustomerCd.Border.LeftColor = System.Drawing.Color.Black
        Me.txtHan_CustomerCd.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHan_CustomerCd.Border.RightColor = System.Drawing.Color.Black
        Me.txtHan_CustomerCd.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHan_CustomerCd.Border.TopColor = System.Drawing.Color.Black
        Me.txtHan_CustomerCd.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHan_CustomerCd.CanGrow = False
        Me.txtHan_CustomerCd.Height = 0.2!
        Me.txtHan_CustomerCd.Left = 7.5!
        Me.txtHan_CustomerCd.Name = "txtHan_CustomerCd"
        Me.txtHan_CustomerCd.Style = "color: Red; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtHan_CustomerCd.Text = "CustomerGroupName"
        Me.txtHan_CustomerCd.Top = 0.0!
        Me.txtHan_CustomerCd.Visible = False
        Me.txtHan_CustomerCd.Width = 0.2!
        '
        'txtHenpinsakiNm
        '
        Me.txtHenpinsakiNm.Border.BottomColor = System.Drawing.Color.Black
        Me.txtHenpinsakiNm.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHenpinsakiNm.Border.LeftColor = System.Drawing.Color.Black
        Me.txtHenpinsakiNm.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHenpinsakiNm.Border.RightColor = System.Drawing.Color.Black
        Me.txtHenpinsakiNm.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHenpinsakiNm.Border.TopColor = System.Drawing.Color.Black
        Me.txtHenpinsakiNm.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHenpinsakiNm.CanGrow = False
        Me.txtHenpinsakiNm.Height = 0.2!
        Me.txtHenpinsakiNm.Left = 7.8!
        Me.txtHenpinsakiNm.Name = "txtHenpinsakiNm"
        Me.txtHenpinsakiNm.Style = "color: Red; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtHenpinsakiNm.Text = "CustomerGroupName"
        Me.txtHenpinsakiNm.Top = 0.0!
        Me.txtHenpinsakiNm.Visible = False
        Me.txtHenpinsakiNm.Width = 0.2!
        '
        'txtHenpinsakiCd
        '
        Me.txtHenpinsakiCd.Border.BottomColor = System.Drawing.Color.Black
        Me.txtHenpinsakiCd.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHenpinsakiCd.Border.LeftColor = System.Drawing.Color.Black
        Me.txtHenpinsakiCd.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHenpinsakiCd.Border.RightColor = System.Drawing.Color.Black
        Me.txtHenpinsakiCd.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHenpinsakiCd.Border.TopColor = System.Drawing.Color.Black
        Me.txtHenpinsakiCd.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHenpinsakiCd.CanGrow = False
        Me.txtHenpinsakiCd.Height = 0.2!
        Me.txtHenpinsakiCd.Left = 7.8!
        Me.txtHenpinsakiCd.Name = "txtHenpinsakiCd"
        Me.txtHenpinsakiCd.Style = "color: Red; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtHenpinsakiCd.Text = "CustomerGroupName"
        Me.txtHenpinsakiCd.Top = 0.0!
        Me.txtHenpinsakiCd.Visible = False
        Me.txtHenpinsakiCd.Width = 0.2!
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0.0!
        Me.PageFooter.Name = "PageFooter"
        '
        'GroupHeader1
        '
        Me.GroupHeader1.CanGrow = False
        Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtKubun_GH})
        Me.GroupHeader1.Height = 0.0!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'txtKubun_GH
        '
        Me.txtKubun_GH.Border.BottomColor = System.Drawing.Color.Black
        Me.txtKubun_GH.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKubun_GH.Border.LeftColor = System.Drawing.Color.Black
        Me.txtKubun_GH.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKubun_GH.Border.RightColor = System.Drawing.Color.Black
        Me.txtKubun_GH.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKubun_GH.Border.TopColor = System.Drawing.Color.Black
        Me.txtKubun_GH.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKubun_GH.Height = 0.125!
        Me.txtKubun_GH.Left = 0.0!
        Me.txtKubun_GH.Name = "txtKubun_GH"
        Me.txtKubun_GH.Style = "color: Blue; "
        Me.txtKubun_GH.Text = "TextBox1"
        Me.txtKubun_GH.Top = 0.0!
        Me.txtKubun_GH.Visible = False
        Me.txtKubun_GH.Width = 0.4!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.CanGrow = False
        Me.GroupFooter1.Height = 0.0!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'ComRptDtZaikoIdouLine
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 10.3!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10" & _
                    "pt; color: Black; font-family: MS UI Gothic; ddo-char-set: 128; ", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold; ", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold; ", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold; ", "Heading3", "Normal"))
        CType(Me.Category, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKubun_PH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNyuShukoDayV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBlcNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOutBlanchNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOutSokoNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOutSokoView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInBlanchNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInSokoNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKanryoYoteiDay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAitesakiCd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOrderNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOrderBlcNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIdKey, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShireNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShireBlcNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAiteView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShireTanka, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKubun, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCategoryId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSokoNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBlanchNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShireKakaku, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIdKeyView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIdouSuV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNotesView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDemo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNyuShukoDay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHINMEI_HMF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHINMEI_MF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIdouSu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMAX_SHOSU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShiiresakiNm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShiiresakiCd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHanbaisakiNm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHan_CustomerCd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHenpinsakiNm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHenpinsakiCd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKubun_GH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents Category As DataDynamics.ActiveReports.Label
    Private WithEvents lblSales As DataDynamics.ActiveReports.Label
    Private WithEvents Label1 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTitle As DataDynamics.ActiveReports.Label
    Friend WithEvents lblPages As DataDynamics.ActiveReports.Label
    Friend WithEvents ReportInfo As DataDynamics.ActiveReports.ReportInfo
    Friend WithEvents txtNyuShukoDayV As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtIdKeyView As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtIdouSuV As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label3 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtNotesView As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtBlcNo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtOutBlanchNo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtOutSokoNo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtOutSokoView As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtInBlanchNo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtInSokoNo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtKanryoYoteiDay As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtAitesakiCd As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtOrderNo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtOrderBlcNo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblDemo As DataDynamics.ActiveReports.Label
    Private WithEvents Label4 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtIdKey As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtShireNo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtShireBlcNo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtAiteView As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtShireTanka As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtKubun As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCategoryId As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtSokoNo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtBlanchNo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtNotes As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtShireKakaku As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtKubun_PH As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtNyuShukoDay As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtHINMEI_HMF As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtHINMEI_MF As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtIdouSu As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtMAX_SHOSU As DataDynamics.ActiveReports.TextBox
    Friend WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Friend WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Friend WithEvents txtKubun_GH As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtShiiresakiNm As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtShiiresakiCd As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtHanbaisakiNm As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtHan_CustomerCd As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtHenpinsakiNm As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtHenpinsakiCd As DataDynamics.ActiveReports.TextBox
End Class
