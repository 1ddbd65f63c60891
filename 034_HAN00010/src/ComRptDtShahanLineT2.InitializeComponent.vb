Imports System.Math
Imports DataDynamics.ActiveReports
Imports System.Drawing.Printing
Imports System.Data.SqlClient

Partial Public Class ComRptDtShahanLineT2
    Inherits DataDynamics.ActiveReports.ActiveReport3

#Region "デザイナ設定"

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ComRptDtShahanLineT2))
        Me.PageHeader = New PageHeader()
        Me.Category = New Label()
        Me.Label1 = New Label()
        Me.lblTitle = New Label()
        Me.lblPages = New Label()
        Me.ReportInfo = New ReportInfo()
        Me.Label3 = New Label()
        Me.Label10 = New Label()
        Me.Label2 = New Label()
        Me.Label9 = New Label()
        Me.lblSokoKyoriPH = New Label()
        Me.lblTitle2 = New Label()
        Me.Label4 = New Label()
        Me.Label18 = New Label()
        Me.Label8 = New Label()
        Me.lblDateShakenPH = New Label()
        Me.Label19 = New Label()
        Me.Detail = New Detail()
        Me.txtSoHaikiryoView1 = New TextBox()
        Me.txtSoHaikiryo2 = New TextBox()
        Me.txtHaikiryoUnit1 = New TextBox()
        Me.txtGradeType = New TextBox()
        Me.txtDateShiire = New TextBox()
        Me.txtShireKbn = New TextBox()
        Me.txtSalePrice = New TextBox()
        Me.txtSalePrice2 = New TextBox()
        Me.txtShirePrice = New TextBox()
        Me.txtSoHaikiryo1 = New TextBox()
        Me.txtShireTax = New TextBox()
        Me.txtDateOrder = New TextBox()
        Me.txtCarName = New TextBox()
        Me.txtPayAllKin = New TextBox()
        Me.txtCarKindNm = New TextBox()
        Me.txtTaxTotalKin = New TextBox()
        Me.txtGendokiKatashiki = New TextBox()
        Me.txtSokoKyori = New TextBox()
        Me.txtDateShaken = New TextBox()
        Me.txtDateEstimate = New TextBox()
        Me.txtAll_TotalKin = New TextBox()
        Me.txtOrderNo = New TextBox()
        Me.lblCarName = New Label()
        Me.txtShadaiBango = New TextBox()
        Me.txtCustomerName = New TextBox()
        Me.lblDateOrder = New Label()
        Me.txtStaffName = New TextBox()
        Me.lblShirePrice = New Label()
        Me.lblShahanPrice = New Label()
        Me.lblDemo = New Label()
        Me.txtFuzokuhinTaxRitsu = New TextBox()
        Me.txtFusokuGenkaTotal = New TextBox()
        Me.txtTokubetsuTaxRitsu = New TextBox()
        Me.txtFusokuGenkaTotalT = New TextBox()
        Me.txtTaxHasuShori = New TextBox()
        Me.txtTaxHoho = New TextBox()
        Me.lblShohiyoHiKazeiTotalKin = New Label()
        Me.lblArari = New Label()
        Me.txtShohiyoHiKazeiTotalKin = New TextBox()
        Me.PageFooter = New PageFooter()
        Me.ReportHeader1 = New ReportHeader()
        Me.ReportFooter1 = New ReportFooter()
        Me.Label7 = New Label()
        Me.lblShirePriceRF = New Label()
        Me.lblShahanPriceRF = New Label()
        Me.lblShohiyoHiKazeiTotalKinRF = New Label()
        Me.lblArariRF = New Label()
        Me.GroupHeader1 = New GroupHeader()
        Me.txtStaffCdGH = New TextBox()
        Me.txtStaffNameGH = New TextBox()
        Me.lblTitleGH = New Label()
        Me.Label5 = New Label()
        Me.Label6 = New Label()
        Me.Label11 = New Label()
        Me.Label13 = New Label()
        Me.Label14 = New Label()
        Me.Label15 = New Label()
        Me.Label16 = New Label()
        Me.Label12 = New Label()
        Me.Label17 = New Label()
        Me.GroupFooter1 = New GroupFooter()
        Me.lblGrpFotInfo = New Label()
        Me.lblShirePriceGF = New Label()
        Me.lblShahanPriceGF = New Label()
        Me.txtStaffCdGF = New TextBox()
        Me.txtStaffNameGF = New TextBox()
        Me.lblShohiyoHiKazeiTotalKinGF = New Label()
        Me.lblArariGF = New Label()
        CType(Me.Category, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSokoKyoriPH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDateShakenPH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSoHaikiryoView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSoHaikiryo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHaikiryoUnit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGradeType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDateShiire, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShireKbn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSalePrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSalePrice2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShirePrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSoHaikiryo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShireTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDateOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCarName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayAllKin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCarKindNm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaxTotalKin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGendokiKatashiki, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSokoKyori, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDateShaken, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDateEstimate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAll_TotalKin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOrderNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCarName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShadaiBango, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustomerName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDateOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStaffName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShirePrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShahanPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDemo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFuzokuhinTaxRitsu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFusokuGenkaTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTokubetsuTaxRitsu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFusokuGenkaTotalT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaxHasuShori, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaxHoho, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShohiyoHiKazeiTotalKin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblArari, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShohiyoHiKazeiTotalKin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShirePriceRF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShahanPriceRF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShohiyoHiKazeiTotalKinRF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblArariRF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStaffCdGH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStaffNameGH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitleGH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGrpFotInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShirePriceGF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShahanPriceGF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStaffCdGF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStaffNameGF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShohiyoHiKazeiTotalKinGF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblArariGF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.CanGrow = False
        Me.PageHeader.Controls.AddRange(New ARControl() {Me.Category, Me.Label1, Me.lblTitle, Me.lblPages, Me.ReportInfo, Me.Label3, Me.Label10, Me.Label2, Me.Label9, Me.lblSokoKyoriPH, Me.lblTitle2, Me.Label4, Me.Label18, Me.Label8, Me.lblDateShakenPH, Me.Label19})
        Me.PageHeader.Height = 0.813!
        Me.PageHeader.Name = "PageHeader"
        '
        'Category
        '
        Me.Category.Border.BottomColor = System.Drawing.Color.Black
        Me.Category.Border.BottomStyle = BorderLineStyle.Solid
        Me.Category.Border.LeftColor = System.Drawing.Color.Black
        Me.Category.Border.LeftStyle = BorderLineStyle.Solid
        Me.Category.Border.RightColor = System.Drawing.Color.Black
        Me.Category.Border.RightStyle = BorderLineStyle.None
        Me.Category.Border.TopColor = System.Drawing.Color.Black
        Me.Category.Border.TopStyle = BorderLineStyle.Solid
        Me.Category.Height = 0.19!
        Me.Category.HyperLink = Nothing
        Me.Category.Left = 0.0!
        Me.Category.Name = "Category"
        Me.Category.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; font-size: 9.75pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Category.Text = "CODE"
        Me.Category.Top = 0.6!
        Me.Category.Width = 0.6!
        '
        'Label1
        '
        Me.Label1.Border.BottomColor = System.Drawing.Color.Black
        Me.Label1.Border.BottomStyle = BorderLineStyle.Solid
        Me.Label1.Border.LeftColor = System.Drawing.Color.Black
        Me.Label1.Border.LeftStyle = BorderLineStyle.Solid
        Me.Label1.Border.RightColor = System.Drawing.Color.Black
        Me.Label1.Border.RightStyle = BorderLineStyle.None
        Me.Label1.Border.TopColor = System.Drawing.Color.Black
        Me.Label1.Border.TopStyle = BorderLineStyle.Solid
        Me.Label1.Height = 0.19!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.6!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; font-size: 9.75pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label1.Text = "車名・車種(車台番号)"
        Me.Label1.Top = 0.6!
        Me.Label1.Width = 1.8!
        '
        'lblTitle
        '
        Me.lblTitle.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTitle.Border.BottomStyle = BorderLineStyle.None
        Me.lblTitle.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTitle.Border.LeftStyle = BorderLineStyle.None
        Me.lblTitle.Border.RightColor = System.Drawing.Color.Black
        Me.lblTitle.Border.RightStyle = BorderLineStyle.None
        Me.lblTitle.Border.TopColor = System.Drawing.Color.Black
        Me.lblTitle.Border.TopStyle = BorderLineStyle.None
        Me.lblTitle.Height = 0.28!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 0.0!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-weight: bold; font-size: 18pt; font-family: ＭＳ Ｐ明朝; vertical-align: top; "
        Me.lblTitle.Text = "車販データ一覧表"
        Me.lblTitle.Top = 0.15!
        Me.lblTitle.Width = 2.1!
        '
        'lblPages
        '
        Me.lblPages.Border.BottomColor = System.Drawing.Color.Black
        Me.lblPages.Border.BottomStyle = BorderLineStyle.None
        Me.lblPages.Border.LeftColor = System.Drawing.Color.Black
        Me.lblPages.Border.LeftStyle = BorderLineStyle.None
        Me.lblPages.Border.RightColor = System.Drawing.Color.Black
        Me.lblPages.Border.RightStyle = BorderLineStyle.None
        Me.lblPages.Border.TopColor = System.Drawing.Color.Black
        Me.lblPages.Border.TopStyle = BorderLineStyle.None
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
        Me.ReportInfo.Border.BottomStyle = BorderLineStyle.None
        Me.ReportInfo.Border.LeftColor = System.Drawing.Color.Black
        Me.ReportInfo.Border.LeftStyle = BorderLineStyle.None
        Me.ReportInfo.Border.RightColor = System.Drawing.Color.Black
        Me.ReportInfo.Border.RightStyle = BorderLineStyle.None
        Me.ReportInfo.Border.TopColor = System.Drawing.Color.Black
        Me.ReportInfo.Border.TopStyle = BorderLineStyle.None
        Me.ReportInfo.FormatString = "P.{PageNumber} / {PageCount}"
        Me.ReportInfo.Height = 0.2!
        Me.ReportInfo.Left = 7.5!
        Me.ReportInfo.Name = "ReportInfo"
        Me.ReportInfo.Style = "text-align: right; vertical-align: middle; "
        Me.ReportInfo.Top = 0.0!
        Me.ReportInfo.Width = 3.0!
        '
        'Label3
        '
        Me.Label3.Border.BottomColor = System.Drawing.Color.Black
        Me.Label3.Border.BottomStyle = BorderLineStyle.Solid
        Me.Label3.Border.LeftColor = System.Drawing.Color.Black
        Me.Label3.Border.LeftStyle = BorderLineStyle.Solid
        Me.Label3.Border.RightColor = System.Drawing.Color.Black
        Me.Label3.Border.RightStyle = BorderLineStyle.None
        Me.Label3.Border.TopColor = System.Drawing.Color.Black
        Me.Label3.Border.TopStyle = BorderLineStyle.Solid
        Me.Label3.Height = 0.19!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 2.4!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; font-size: 9.75pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label3.Text = "顧　客　名"
        Me.Label3.Top = 0.6!
        Me.Label3.Width = 1.0!
        '
        'Label10
        '
        Me.Label10.Border.BottomColor = System.Drawing.Color.Black
        Me.Label10.Border.BottomStyle = BorderLineStyle.Solid
        Me.Label10.Border.LeftColor = System.Drawing.Color.Black
        Me.Label10.Border.LeftStyle = BorderLineStyle.Solid
        Me.Label10.Border.RightColor = System.Drawing.Color.Black
        Me.Label10.Border.RightStyle = BorderLineStyle.None
        Me.Label10.Border.TopColor = System.Drawing.Color.Black
        Me.Label10.Border.TopStyle = BorderLineStyle.Solid
        Me.Label10.Height = 0.19!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 3.4!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; font-size: 9.75pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label10.Text = "注文日付"
        Me.Label10.Top = 0.6!
        Me.Label10.Width = 0.7!
        '
        'Label2
        '
        Me.Label2.Border.BottomColor = System.Drawing.Color.Black
        Me.Label2.Border.BottomStyle = BorderLineStyle.Solid
        Me.Label2.Border.LeftColor = System.Drawing.Color.Black
        Me.Label2.Border.LeftStyle = BorderLineStyle.Solid
        Me.Label2.Border.RightColor = System.Drawing.Color.Black
        Me.Label2.Border.RightStyle = BorderLineStyle.None
        Me.Label2.Border.TopColor = System.Drawing.Color.Black
        Me.Label2.Border.TopStyle = BorderLineStyle.Solid
        Me.Label2.Height = 0.19!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 4.1!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; font-size: 9.75pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label2.Text = "担当者"
        Me.Label2.Top = 0.6!
        Me.Label2.Width = 0.7!
        '
        'Label9
        '
        Me.Label9.Border.BottomColor = System.Drawing.Color.Black
        Me.Label9.Border.BottomStyle = BorderLineStyle.Solid
        Me.Label9.Border.LeftColor = System.Drawing.Color.Black
        Me.Label9.Border.LeftStyle = BorderLineStyle.Solid
        Me.Label9.Border.RightColor = System.Drawing.Color.Black
        Me.Label9.Border.RightStyle = BorderLineStyle.None
        Me.Label9.Border.TopColor = System.Drawing.Color.Black
        Me.Label9.Border.TopStyle = BorderLineStyle.Solid
        Me.Label9.Height = 0.19!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 4.8!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; font-size: 9.75pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label9.Text = "仕入価格 (税抜)"
        Me.Label9.Top = 0.6!
        Me.Label9.Width = 1.6!
        '
        'lblSokoKyoriPH
        '
        Me.lblSokoKyoriPH.Border.BottomColor = System.Drawing.Color.Black
        Me.lblSokoKyoriPH.Border.BottomStyle = BorderLineStyle.Solid
        Me.lblSokoKyoriPH.Border.LeftColor = System.Drawing.Color.Black
        Me.lblSokoKyoriPH.Border.LeftStyle = BorderLineStyle.Solid
        Me.lblSokoKyoriPH.Border.RightColor = System.Drawing.Color.Black
        Me.lblSokoKyoriPH.Border.RightStyle = BorderLineStyle.None
        Me.lblSokoKyoriPH.Border.TopColor = System.Drawing.Color.Black
        Me.lblSokoKyoriPH.Border.TopStyle = BorderLineStyle.Solid
        Me.lblSokoKyoriPH.Height = 0.19!
        Me.lblSokoKyoriPH.HyperLink = Nothing
        Me.lblSokoKyoriPH.Left = 6.4!
        Me.lblSokoKyoriPH.Name = "lblSokoKyoriPH"
        Me.lblSokoKyoriPH.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; font-size: 9.75pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.lblSokoKyoriPH.Text = "車販価格(税抜)"
        Me.lblSokoKyoriPH.Top = 0.6!
        Me.lblSokoKyoriPH.Width = 1.6!
        '
        'lblTitle2
        '
        Me.lblTitle2.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTitle2.Border.BottomStyle = BorderLineStyle.None
        Me.lblTitle2.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTitle2.Border.LeftStyle = BorderLineStyle.None
        Me.lblTitle2.Border.RightColor = System.Drawing.Color.Black
        Me.lblTitle2.Border.RightStyle = BorderLineStyle.None
        Me.lblTitle2.Border.TopColor = System.Drawing.Color.Black
        Me.lblTitle2.Border.TopStyle = BorderLineStyle.None
        Me.lblTitle2.Height = 0.2!
        Me.lblTitle2.HyperLink = Nothing
        Me.lblTitle2.Left = 2.5!
        Me.lblTitle2.Name = "lblTitle2"
        Me.lblTitle2.Style = "font-weight: bold; font-size: 11pt; font-family: ＭＳ Ｐ明朝; vertical-align: top; "
        Me.lblTitle2.Text = "車販データ一覧表"
        Me.lblTitle2.Top = 0.2!
        Me.lblTitle2.Width = 7.0!
        '
        'Label4
        '
        Me.Label4.Border.BottomColor = System.Drawing.Color.Black
        Me.Label4.Border.BottomStyle = BorderLineStyle.None
        Me.Label4.Border.LeftColor = System.Drawing.Color.Black
        Me.Label4.Border.LeftStyle = BorderLineStyle.None
        Me.Label4.Border.RightColor = System.Drawing.Color.Black
        Me.Label4.Border.RightStyle = BorderLineStyle.None
        Me.Label4.Border.TopColor = System.Drawing.Color.Black
        Me.Label4.Border.TopStyle = BorderLineStyle.None
        Me.Label4.Height = 0.18!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 4.8!
        Me.Label4.MultiLine = False
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "text-decoration: none; text-align: right; font-size: 9pt; vertical-align: top; "
        Me.Label4.Text = "※仕入価格は仕入車両情報の仕入合計額と車販入力-付属品入力時に入力した付属品原価の合計です"
        Me.Label4.Top = 0.4!
        Me.Label4.Width = 5.6!
        '
        'Label18
        '
        Me.Label18.Border.BottomColor = System.Drawing.Color.Black
        Me.Label18.Border.BottomStyle = BorderLineStyle.None
        Me.Label18.Border.LeftColor = System.Drawing.Color.Black
        Me.Label18.Border.LeftStyle = BorderLineStyle.None
        Me.Label18.Border.RightColor = System.Drawing.Color.Black
        Me.Label18.Border.RightStyle = BorderLineStyle.None
        Me.Label18.Border.TopColor = System.Drawing.Color.Black
        Me.Label18.Border.TopStyle = BorderLineStyle.None
        Me.Label18.Height = 0.18!
        Me.Label18.HyperLink = Nothing
        Me.Label18.Left = 2.5!
        Me.Label18.MultiLine = False
        Me.Label18.Name = "Label18"
        Me.Label18.Style = "text-decoration: none; text-align: left; font-size: 9pt; vertical-align: top; "
        Me.Label18.Text = "(昇順:値等が小さい順　降順:値等が大きい順)"
        Me.Label18.Top = 0.4!
        Me.Label18.Width = 2.4!
        '
        'Label8
        '
        Me.Label8.Border.BottomColor = System.Drawing.Color.Black
        Me.Label8.Border.BottomStyle = BorderLineStyle.Solid
        Me.Label8.Border.LeftColor = System.Drawing.Color.Black
        Me.Label8.Border.LeftStyle = BorderLineStyle.Solid
        Me.Label8.Border.RightColor = System.Drawing.Color.Black
        Me.Label8.Border.RightStyle = BorderLineStyle.None
        Me.Label8.Border.TopColor = System.Drawing.Color.Black
        Me.Label8.Border.TopStyle = BorderLineStyle.Solid
        Me.Label8.Height = 0.19!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 8.0!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; font-size: 9.75pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label8.Text = "非課税諸費用"
        Me.Label8.Top = 0.6!
        Me.Label8.Width = 0.9!
        '
        'lblDateShakenPH
        '
        Me.lblDateShakenPH.Border.BottomColor = System.Drawing.Color.Black
        Me.lblDateShakenPH.Border.BottomStyle = BorderLineStyle.Solid
        Me.lblDateShakenPH.Border.LeftColor = System.Drawing.Color.Black
        Me.lblDateShakenPH.Border.LeftStyle = BorderLineStyle.Solid
        Me.lblDateShakenPH.Border.RightColor = System.Drawing.Color.Black
        Me.lblDateShakenPH.Border.RightStyle = BorderLineStyle.Solid
        Me.lblDateShakenPH.Border.TopColor = System.Drawing.Color.Black
        Me.lblDateShakenPH.Border.TopStyle = BorderLineStyle.Solid
        Me.lblDateShakenPH.Height = 0.19!
        Me.lblDateShakenPH.HyperLink = Nothing
        Me.lblDateShakenPH.Left = 8.9!
        Me.lblDateShakenPH.Name = "lblDateShakenPH"
        Me.lblDateShakenPH.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; font-size: 9.75pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.lblDateShakenPH.Text = "粗利(税抜)"
        Me.lblDateShakenPH.Top = 0.6!
        Me.lblDateShakenPH.Width = 1.6!
        '
        'Label19
        '
        Me.Label19.Border.BottomColor = System.Drawing.Color.Black
        Me.Label19.Border.BottomStyle = BorderLineStyle.None
        Me.Label19.Border.LeftColor = System.Drawing.Color.Black
        Me.Label19.Border.LeftStyle = BorderLineStyle.None
        Me.Label19.Border.RightColor = System.Drawing.Color.Black
        Me.Label19.Border.RightStyle = BorderLineStyle.None
        Me.Label19.Border.TopColor = System.Drawing.Color.Black
        Me.Label19.Border.TopStyle = BorderLineStyle.None
        Me.Label19.Height = 0.15!
        Me.Label19.HyperLink = Nothing
        Me.Label19.Left = 0.1!
        Me.Label19.Name = "Label19"
        Me.Label19.Style = "font-weight: normal; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: top; "
        Me.Label19.Text = "(B型:粗利は非課税諸費用を減じた額です)"
        Me.Label19.Top = 0.45!
        Me.Label19.Width = 2.3!
        '
        'Detail
        '
        Me.Detail.CanGrow = False
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New ARControl() {Me.txtSoHaikiryoView1, Me.txtSoHaikiryo2, Me.txtHaikiryoUnit1, Me.txtGradeType, Me.txtDateShiire, Me.txtShireKbn, Me.txtSalePrice, Me.txtSalePrice2, Me.txtShirePrice, Me.txtSoHaikiryo1, Me.txtShireTax, Me.txtDateOrder, Me.txtCarName, Me.txtPayAllKin, Me.txtCarKindNm, Me.txtTaxTotalKin, Me.txtGendokiKatashiki, Me.txtSokoKyori, Me.txtDateShaken, Me.txtDateEstimate, Me.txtAll_TotalKin, Me.txtOrderNo, Me.lblCarName, Me.txtShadaiBango, Me.txtCustomerName, Me.lblDateOrder, Me.txtStaffName, Me.lblShirePrice, Me.lblShahanPrice, Me.lblDemo, Me.txtFuzokuhinTaxRitsu, Me.txtFusokuGenkaTotal, Me.txtTokubetsuTaxRitsu, Me.txtFusokuGenkaTotalT, Me.txtTaxHasuShori, Me.txtTaxHoho, Me.lblShohiyoHiKazeiTotalKin, Me.lblArari, Me.txtShohiyoHiKazeiTotalKin})
        Me.Detail.Height = 0.2!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'txtSoHaikiryoView1
        '
        Me.txtSoHaikiryoView1.Border.BottomColor = System.Drawing.Color.Black
        Me.txtSoHaikiryoView1.Border.BottomStyle = BorderLineStyle.None
        Me.txtSoHaikiryoView1.Border.LeftColor = System.Drawing.Color.Black
        Me.txtSoHaikiryoView1.Border.LeftStyle = BorderLineStyle.None
        Me.txtSoHaikiryoView1.Border.RightColor = System.Drawing.Color.Black
        Me.txtSoHaikiryoView1.Border.RightStyle = BorderLineStyle.None
        Me.txtSoHaikiryoView1.Border.TopColor = System.Drawing.Color.Black
        Me.txtSoHaikiryoView1.Border.TopStyle = BorderLineStyle.None
        Me.txtSoHaikiryoView1.CanGrow = False
        Me.txtSoHaikiryoView1.Height = 0.2!
        Me.txtSoHaikiryoView1.Left = 6.5625!
        Me.txtSoHaikiryoView1.Name = "txtSoHaikiryoView1"
        Me.txtSoHaikiryoView1.Style = "color: Maroon; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtSoHaikiryoView1.Text = "txtCutomerName"
        Me.txtSoHaikiryoView1.Top = 0.625!
        Me.txtSoHaikiryoView1.Visible = False
        Me.txtSoHaikiryoView1.Width = 0.2!
        '
        'txtSoHaikiryo2
        '
        Me.txtSoHaikiryo2.Border.BottomColor = System.Drawing.Color.Black
        Me.txtSoHaikiryo2.Border.BottomStyle = BorderLineStyle.None
        Me.txtSoHaikiryo2.Border.LeftColor = System.Drawing.Color.Black
        Me.txtSoHaikiryo2.Border.LeftStyle = BorderLineStyle.None
        Me.txtSoHaikiryo2.Border.RightColor = System.Drawing.Color.Black
        Me.txtSoHaikiryo2.Border.RightStyle = BorderLineStyle.None
        Me.txtSoHaikiryo2.Border.TopColor = System.Drawing.Color.Black
        Me.txtSoHaikiryo2.Border.TopStyle = BorderLineStyle.None
        Me.txtSoHaikiryo2.CanGrow = False
        Me.txtSoHaikiryo2.Height = 0.2!
        Me.txtSoHaikiryo2.Left = 7.125!
        Me.txtSoHaikiryo2.Name = "txtSoHaikiryo2"
        Me.txtSoHaikiryo2.Style = "color: Maroon; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtSoHaikiryo2.Text = "CustomerStaffName"
        Me.txtSoHaikiryo2.Top = 0.625!
        Me.txtSoHaikiryo2.Visible = False
        Me.txtSoHaikiryo2.Width = 0.2!
        '
        'txtHaikiryoUnit1
        '
        Me.txtHaikiryoUnit1.Border.BottomColor = System.Drawing.Color.Black
        Me.txtHaikiryoUnit1.Border.BottomStyle = BorderLineStyle.None
        Me.txtHaikiryoUnit1.Border.LeftColor = System.Drawing.Color.Black
        Me.txtHaikiryoUnit1.Border.LeftStyle = BorderLineStyle.None
        Me.txtHaikiryoUnit1.Border.RightColor = System.Drawing.Color.Black
        Me.txtHaikiryoUnit1.Border.RightStyle = BorderLineStyle.None
        Me.txtHaikiryoUnit1.Border.TopColor = System.Drawing.Color.Black
        Me.txtHaikiryoUnit1.Border.TopStyle = BorderLineStyle.None
        Me.txtHaikiryoUnit1.CanGrow = False
        Me.txtHaikiryoUnit1.Height = 0.2!
        Me.txtHaikiryoUnit1.Left = 6.875!
        Me.txtHaikiryoUnit1.Name = "txtHaikiryoUnit1"
        Me.txtHaikiryoUnit1.Style = "color: Maroon; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtHaikiryoUnit1.Text = "CustomerGroupName"
        Me.txtHaikiryoUnit1.Top = 0.625!
        Me.txtHaikiryoUnit1.Visible = False
        Me.txtHaikiryoUnit1.Width = 0.2!
        '
        'txtGradeType
        '
        Me.txtGradeType.Border.BottomColor = System.Drawing.Color.Black
        Me.txtGradeType.Border.BottomStyle = BorderLineStyle.None
        Me.txtGradeType.Border.LeftColor = System.Drawing.Color.Black
        Me.txtGradeType.Border.LeftStyle = BorderLineStyle.None
        Me.txtGradeType.Border.RightColor = System.Drawing.Color.Black
        Me.txtGradeType.Border.RightStyle = BorderLineStyle.None
        Me.txtGradeType.Border.TopColor = System.Drawing.Color.Black
        Me.txtGradeType.Border.TopStyle = BorderLineStyle.None
        Me.txtGradeType.CanGrow = False
        Me.txtGradeType.DataField = "DTL_CD"
        Me.txtGradeType.Height = 0.1875!
        Me.txtGradeType.Left = 5.125!
        Me.txtGradeType.Name = "txtGradeType"
        Me.txtGradeType.Style = "color: Blue; text-align: center; font-size: 8pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtGradeType.Text = "ＡＢＣＤＥＦ－１２３４５６７"
        Me.txtGradeType.Top = 0.5625!
        Me.txtGradeType.Visible = False
        Me.txtGradeType.Width = 0.1875!
        '
        'txtDateShiire
        '
        Me.txtDateShiire.Border.BottomColor = System.Drawing.Color.Black
        Me.txtDateShiire.Border.BottomStyle = BorderLineStyle.None
        Me.txtDateShiire.Border.LeftColor = System.Drawing.Color.Black
        Me.txtDateShiire.Border.LeftStyle = BorderLineStyle.None
        Me.txtDateShiire.Border.RightColor = System.Drawing.Color.Black
        Me.txtDateShiire.Border.RightStyle = BorderLineStyle.None
        Me.txtDateShiire.Border.TopColor = System.Drawing.Color.Black
        Me.txtDateShiire.Border.TopStyle = BorderLineStyle.None
        Me.txtDateShiire.CanGrow = False
        Me.txtDateShiire.Height = 0.2!
        Me.txtDateShiire.Left = 3.5!
        Me.txtDateShiire.Name = "txtDateShiire"
        Me.txtDateShiire.Style = "color: Blue; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtDateShiire.Text = "CustomerGroupName"
        Me.txtDateShiire.Top = 0.5625!
        Me.txtDateShiire.Visible = False
        Me.txtDateShiire.Width = 0.2!
        '
        'txtShireKbn
        '
        Me.txtShireKbn.Border.BottomColor = System.Drawing.Color.Black
        Me.txtShireKbn.Border.BottomStyle = BorderLineStyle.None
        Me.txtShireKbn.Border.LeftColor = System.Drawing.Color.Black
        Me.txtShireKbn.Border.LeftStyle = BorderLineStyle.None
        Me.txtShireKbn.Border.RightColor = System.Drawing.Color.Black
        Me.txtShireKbn.Border.RightStyle = BorderLineStyle.None
        Me.txtShireKbn.Border.TopColor = System.Drawing.Color.Black
        Me.txtShireKbn.Border.TopStyle = BorderLineStyle.None
        Me.txtShireKbn.CanGrow = False
        Me.txtShireKbn.Height = 0.2!
        Me.txtShireKbn.Left = 3.75!
        Me.txtShireKbn.Name = "txtShireKbn"
        Me.txtShireKbn.Style = "color: Blue; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtShireKbn.Text = "CustomerGroupName"
        Me.txtShireKbn.Top = 0.5!
        Me.txtShireKbn.Visible = False
        Me.txtShireKbn.Width = 0.2!
        '
        'txtSalePrice
        '
        Me.txtSalePrice.Border.BottomColor = System.Drawing.Color.Black
        Me.txtSalePrice.Border.BottomStyle = BorderLineStyle.None
        Me.txtSalePrice.Border.LeftColor = System.Drawing.Color.Black
        Me.txtSalePrice.Border.LeftStyle = BorderLineStyle.None
        Me.txtSalePrice.Border.RightColor = System.Drawing.Color.Black
        Me.txtSalePrice.Border.RightStyle = BorderLineStyle.None
        Me.txtSalePrice.Border.TopColor = System.Drawing.Color.Black
        Me.txtSalePrice.Border.TopStyle = BorderLineStyle.None
        Me.txtSalePrice.CanGrow = False
        Me.txtSalePrice.Height = 0.2!
        Me.txtSalePrice.Left = 3.9375!
        Me.txtSalePrice.Name = "txtSalePrice"
        Me.txtSalePrice.Style = "color: Blue; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtSalePrice.Text = "CustomerGroupName"
        Me.txtSalePrice.Top = 0.5!
        Me.txtSalePrice.Visible = False
        Me.txtSalePrice.Width = 0.2!
        '
        'txtSalePrice2
        '
        Me.txtSalePrice2.Border.BottomColor = System.Drawing.Color.Black
        Me.txtSalePrice2.Border.BottomStyle = BorderLineStyle.None
        Me.txtSalePrice2.Border.LeftColor = System.Drawing.Color.Black
        Me.txtSalePrice2.Border.LeftStyle = BorderLineStyle.None
        Me.txtSalePrice2.Border.RightColor = System.Drawing.Color.Black
        Me.txtSalePrice2.Border.RightStyle = BorderLineStyle.None
        Me.txtSalePrice2.Border.TopColor = System.Drawing.Color.Black
        Me.txtSalePrice2.Border.TopStyle = BorderLineStyle.None
        Me.txtSalePrice2.CanGrow = False
        Me.txtSalePrice2.Height = 0.2!
        Me.txtSalePrice2.Left = 4.1875!
        Me.txtSalePrice2.Name = "txtSalePrice2"
        Me.txtSalePrice2.Style = "color: Blue; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtSalePrice2.Text = "CustomerGroupName"
        Me.txtSalePrice2.Top = 0.5625!
        Me.txtSalePrice2.Visible = False
        Me.txtSalePrice2.Width = 0.2!
        '
        'txtShirePrice
        '
        Me.txtShirePrice.Border.BottomColor = System.Drawing.Color.Black
        Me.txtShirePrice.Border.BottomStyle = BorderLineStyle.None
        Me.txtShirePrice.Border.LeftColor = System.Drawing.Color.Black
        Me.txtShirePrice.Border.LeftStyle = BorderLineStyle.None
        Me.txtShirePrice.Border.RightColor = System.Drawing.Color.Black
        Me.txtShirePrice.Border.RightStyle = BorderLineStyle.None
        Me.txtShirePrice.Border.TopColor = System.Drawing.Color.Black
        Me.txtShirePrice.Border.TopStyle = BorderLineStyle.None
        Me.txtShirePrice.CanGrow = False
        Me.txtShirePrice.Height = 0.2!
        Me.txtShirePrice.Left = 4.4375!
        Me.txtShirePrice.Name = "txtShirePrice"
        Me.txtShirePrice.Style = "color: Blue; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtShirePrice.Text = "CustomerGroupName"
        Me.txtShirePrice.Top = 0.5625!
        Me.txtShirePrice.Visible = False
        Me.txtShirePrice.Width = 0.2!
        '
        'txtSoHaikiryo1
        '
        Me.txtSoHaikiryo1.Border.BottomColor = System.Drawing.Color.Black
        Me.txtSoHaikiryo1.Border.BottomStyle = BorderLineStyle.None
        Me.txtSoHaikiryo1.Border.LeftColor = System.Drawing.Color.Black
        Me.txtSoHaikiryo1.Border.LeftStyle = BorderLineStyle.None
        Me.txtSoHaikiryo1.Border.RightColor = System.Drawing.Color.Black
        Me.txtSoHaikiryo1.Border.RightStyle = BorderLineStyle.None
        Me.txtSoHaikiryo1.Border.TopColor = System.Drawing.Color.Black
        Me.txtSoHaikiryo1.Border.TopStyle = BorderLineStyle.None
        Me.txtSoHaikiryo1.CanGrow = False
        Me.txtSoHaikiryo1.Height = 0.2!
        Me.txtSoHaikiryo1.Left = 6.125!
        Me.txtSoHaikiryo1.Name = "txtSoHaikiryo1"
        Me.txtSoHaikiryo1.Style = "color: Blue; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtSoHaikiryo1.Text = "CustomerGroupName"
        Me.txtSoHaikiryo1.Top = 0.625!
        Me.txtSoHaikiryo1.Visible = False
        Me.txtSoHaikiryo1.Width = 0.2!
        '
        'txtShireTax
        '
        Me.txtShireTax.Border.BottomColor = System.Drawing.Color.Black
        Me.txtShireTax.Border.BottomStyle = BorderLineStyle.None
        Me.txtShireTax.Border.LeftColor = System.Drawing.Color.Black
        Me.txtShireTax.Border.LeftStyle = BorderLineStyle.None
        Me.txtShireTax.Border.RightColor = System.Drawing.Color.Black
        Me.txtShireTax.Border.RightStyle = BorderLineStyle.None
        Me.txtShireTax.Border.TopColor = System.Drawing.Color.Black
        Me.txtShireTax.Border.TopStyle = BorderLineStyle.None
        Me.txtShireTax.CanGrow = False
        Me.txtShireTax.Height = 0.2!
        Me.txtShireTax.Left = 4.6875!
        Me.txtShireTax.Name = "txtShireTax"
        Me.txtShireTax.Style = "color: Blue; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtShireTax.Text = "CustomerGroupName"
        Me.txtShireTax.Top = 0.5!
        Me.txtShireTax.Visible = False
        Me.txtShireTax.Width = 0.2!
        '
        'txtDateOrder
        '
        Me.txtDateOrder.Border.BottomColor = System.Drawing.Color.Black
        Me.txtDateOrder.Border.BottomStyle = BorderLineStyle.None
        Me.txtDateOrder.Border.LeftColor = System.Drawing.Color.Black
        Me.txtDateOrder.Border.LeftStyle = BorderLineStyle.None
        Me.txtDateOrder.Border.RightColor = System.Drawing.Color.Black
        Me.txtDateOrder.Border.RightStyle = BorderLineStyle.None
        Me.txtDateOrder.Border.TopColor = System.Drawing.Color.Black
        Me.txtDateOrder.Border.TopStyle = BorderLineStyle.None
        Me.txtDateOrder.CanGrow = False
        Me.txtDateOrder.Height = 0.2!
        Me.txtDateOrder.Left = 8.9375!
        Me.txtDateOrder.Name = "txtDateOrder"
        Me.txtDateOrder.Style = "color: Blue; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtDateOrder.Text = "CustomerGroupName"
        Me.txtDateOrder.Top = 1.25!
        Me.txtDateOrder.Visible = False
        Me.txtDateOrder.Width = 0.2!
        '
        'txtCarName
        '
        Me.txtCarName.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCarName.Border.BottomStyle = BorderLineStyle.None
        Me.txtCarName.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCarName.Border.LeftStyle = BorderLineStyle.None
        Me.txtCarName.Border.RightColor = System.Drawing.Color.Black
        Me.txtCarName.Border.RightStyle = BorderLineStyle.None
        Me.txtCarName.Border.TopColor = System.Drawing.Color.Black
        Me.txtCarName.Border.TopStyle = BorderLineStyle.None
        Me.txtCarName.CanGrow = False
        Me.txtCarName.Height = 0.1875!
        Me.txtCarName.Left = 1.5!
        Me.txtCarName.Name = "txtCarName"
        Me.txtCarName.Style = "color: Blue; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtCarName.Text = "CustomerGroupName"
        Me.txtCarName.Top = 0.4375!
        Me.txtCarName.Visible = False
        Me.txtCarName.Width = 0.2!
        '
        'txtPayAllKin
        '
        Me.txtPayAllKin.Border.BottomColor = System.Drawing.Color.Black
        Me.txtPayAllKin.Border.BottomStyle = BorderLineStyle.None
        Me.txtPayAllKin.Border.LeftColor = System.Drawing.Color.Black
        Me.txtPayAllKin.Border.LeftStyle = BorderLineStyle.None
        Me.txtPayAllKin.Border.RightColor = System.Drawing.Color.Black
        Me.txtPayAllKin.Border.RightStyle = BorderLineStyle.None
        Me.txtPayAllKin.Border.TopColor = System.Drawing.Color.Black
        Me.txtPayAllKin.Border.TopStyle = BorderLineStyle.None
        Me.txtPayAllKin.CanGrow = False
        Me.txtPayAllKin.Height = 0.2!
        Me.txtPayAllKin.Left = 5.375!
        Me.txtPayAllKin.Name = "txtPayAllKin"
        Me.txtPayAllKin.Style = "color: Blue; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtPayAllKin.Text = "CustomerGroupName"
        Me.txtPayAllKin.Top = 0.5625!
        Me.txtPayAllKin.Visible = False
        Me.txtPayAllKin.Width = 0.2!
        '
        'txtCarKindNm
        '
        Me.txtCarKindNm.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCarKindNm.Border.BottomStyle = BorderLineStyle.None
        Me.txtCarKindNm.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCarKindNm.Border.LeftStyle = BorderLineStyle.None
        Me.txtCarKindNm.Border.RightColor = System.Drawing.Color.Black
        Me.txtCarKindNm.Border.RightStyle = BorderLineStyle.None
        Me.txtCarKindNm.Border.TopColor = System.Drawing.Color.Black
        Me.txtCarKindNm.Border.TopStyle = BorderLineStyle.None
        Me.txtCarKindNm.CanGrow = False
        Me.txtCarKindNm.Height = 0.2!
        Me.txtCarKindNm.Left = 1.1875!
        Me.txtCarKindNm.Name = "txtCarKindNm"
        Me.txtCarKindNm.Style = "color: Blue; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtCarKindNm.Text = "CustomerGroupName"
        Me.txtCarKindNm.Top = 0.5!
        Me.txtCarKindNm.Visible = False
        Me.txtCarKindNm.Width = 0.2!
        '
        'txtTaxTotalKin
        '
        Me.txtTaxTotalKin.Border.BottomColor = System.Drawing.Color.Black
        Me.txtTaxTotalKin.Border.BottomStyle = BorderLineStyle.None
        Me.txtTaxTotalKin.Border.LeftColor = System.Drawing.Color.Black
        Me.txtTaxTotalKin.Border.LeftStyle = BorderLineStyle.None
        Me.txtTaxTotalKin.Border.RightColor = System.Drawing.Color.Black
        Me.txtTaxTotalKin.Border.RightStyle = BorderLineStyle.None
        Me.txtTaxTotalKin.Border.TopColor = System.Drawing.Color.Black
        Me.txtTaxTotalKin.Border.TopStyle = BorderLineStyle.None
        Me.txtTaxTotalKin.CanGrow = False
        Me.txtTaxTotalKin.Height = 0.2!
        Me.txtTaxTotalKin.Left = 4.6875!
        Me.txtTaxTotalKin.Name = "txtTaxTotalKin"
        Me.txtTaxTotalKin.Style = "color: Blue; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtTaxTotalKin.Text = "CustomerGroupName"
        Me.txtTaxTotalKin.Top = 0.75!
        Me.txtTaxTotalKin.Visible = False
        Me.txtTaxTotalKin.Width = 0.2!
        '
        'txtGendokiKatashiki
        '
        Me.txtGendokiKatashiki.Border.BottomColor = System.Drawing.Color.Black
        Me.txtGendokiKatashiki.Border.BottomStyle = BorderLineStyle.None
        Me.txtGendokiKatashiki.Border.LeftColor = System.Drawing.Color.Black
        Me.txtGendokiKatashiki.Border.LeftStyle = BorderLineStyle.None
        Me.txtGendokiKatashiki.Border.RightColor = System.Drawing.Color.Black
        Me.txtGendokiKatashiki.Border.RightStyle = BorderLineStyle.None
        Me.txtGendokiKatashiki.Border.TopColor = System.Drawing.Color.Black
        Me.txtGendokiKatashiki.Border.TopStyle = BorderLineStyle.None
        Me.txtGendokiKatashiki.CanGrow = False
        Me.txtGendokiKatashiki.Height = 0.2!
        Me.txtGendokiKatashiki.Left = 5.125!
        Me.txtGendokiKatashiki.Name = "txtGendokiKatashiki"
        Me.txtGendokiKatashiki.Style = "color: Blue; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtGendokiKatashiki.Text = "CustomerGroupName"
        Me.txtGendokiKatashiki.Top = 0.75!
        Me.txtGendokiKatashiki.Visible = False
        Me.txtGendokiKatashiki.Width = 0.2!
        '
        'txtSokoKyori
        '
        Me.txtSokoKyori.Border.BottomColor = System.Drawing.Color.Black
        Me.txtSokoKyori.Border.BottomStyle = BorderLineStyle.None
        Me.txtSokoKyori.Border.LeftColor = System.Drawing.Color.Black
        Me.txtSokoKyori.Border.LeftStyle = BorderLineStyle.None
        Me.txtSokoKyori.Border.RightColor = System.Drawing.Color.Black
        Me.txtSokoKyori.Border.RightStyle = BorderLineStyle.None
        Me.txtSokoKyori.Border.TopColor = System.Drawing.Color.Black
        Me.txtSokoKyori.Border.TopStyle = BorderLineStyle.None
        Me.txtSokoKyori.CanGrow = False
        Me.txtSokoKyori.Height = 0.2!
        Me.txtSokoKyori.Left = 6.125!
        Me.txtSokoKyori.Name = "txtSokoKyori"
        Me.txtSokoKyori.Style = "color: Blue; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtSokoKyori.Text = "CustomerGroupName"
        Me.txtSokoKyori.Top = 0.95!
        Me.txtSokoKyori.Visible = False
        Me.txtSokoKyori.Width = 0.2!
        '
        'txtDateShaken
        '
        Me.txtDateShaken.Border.BottomColor = System.Drawing.Color.Black
        Me.txtDateShaken.Border.BottomStyle = BorderLineStyle.None
        Me.txtDateShaken.Border.LeftColor = System.Drawing.Color.Black
        Me.txtDateShaken.Border.LeftStyle = BorderLineStyle.None
        Me.txtDateShaken.Border.RightColor = System.Drawing.Color.Black
        Me.txtDateShaken.Border.RightStyle = BorderLineStyle.None
        Me.txtDateShaken.Border.TopColor = System.Drawing.Color.Black
        Me.txtDateShaken.Border.TopStyle = BorderLineStyle.None
        Me.txtDateShaken.CanGrow = False
        Me.txtDateShaken.Height = 0.2!
        Me.txtDateShaken.Left = 5.875!
        Me.txtDateShaken.Name = "txtDateShaken"
        Me.txtDateShaken.Style = "color: Blue; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtDateShaken.Text = "CustomerGroupName"
        Me.txtDateShaken.Top = 0.8875!
        Me.txtDateShaken.Visible = False
        Me.txtDateShaken.Width = 0.2!
        '
        'txtDateEstimate
        '
        Me.txtDateEstimate.Border.BottomColor = System.Drawing.Color.Black
        Me.txtDateEstimate.Border.BottomStyle = BorderLineStyle.None
        Me.txtDateEstimate.Border.LeftColor = System.Drawing.Color.Black
        Me.txtDateEstimate.Border.LeftStyle = BorderLineStyle.None
        Me.txtDateEstimate.Border.RightColor = System.Drawing.Color.Black
        Me.txtDateEstimate.Border.RightStyle = BorderLineStyle.None
        Me.txtDateEstimate.Border.TopColor = System.Drawing.Color.Black
        Me.txtDateEstimate.Border.TopStyle = BorderLineStyle.None
        Me.txtDateEstimate.CanGrow = False
        Me.txtDateEstimate.Height = 0.2!
        Me.txtDateEstimate.Left = 9.125!
        Me.txtDateEstimate.Name = "txtDateEstimate"
        Me.txtDateEstimate.Style = "color: Maroon; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtDateEstimate.Text = "RoomNo"
        Me.txtDateEstimate.Top = 1.0625!
        Me.txtDateEstimate.Visible = False
        Me.txtDateEstimate.Width = 0.2!
        '
        'txtAll_TotalKin
        '
        Me.txtAll_TotalKin.Border.BottomColor = System.Drawing.Color.Black
        Me.txtAll_TotalKin.Border.BottomStyle = BorderLineStyle.None
        Me.txtAll_TotalKin.Border.LeftColor = System.Drawing.Color.Black
        Me.txtAll_TotalKin.Border.LeftStyle = BorderLineStyle.None
        Me.txtAll_TotalKin.Border.RightColor = System.Drawing.Color.Black
        Me.txtAll_TotalKin.Border.RightStyle = BorderLineStyle.None
        Me.txtAll_TotalKin.Border.TopColor = System.Drawing.Color.Black
        Me.txtAll_TotalKin.Border.TopStyle = BorderLineStyle.None
        Me.txtAll_TotalKin.CanGrow = False
        Me.txtAll_TotalKin.Height = 0.2!
        Me.txtAll_TotalKin.Left = 9.1875!
        Me.txtAll_TotalKin.Name = "txtAll_TotalKin"
        Me.txtAll_TotalKin.Style = "color: Maroon; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtAll_TotalKin.Text = "RoomNo"
        Me.txtAll_TotalKin.Top = 1.25!
        Me.txtAll_TotalKin.Visible = False
        Me.txtAll_TotalKin.Width = 0.2!
        '
        'txtOrderNo
        '
        Me.txtOrderNo.Border.BottomColor = System.Drawing.Color.Black
        Me.txtOrderNo.Border.BottomStyle = BorderLineStyle.Solid
        Me.txtOrderNo.Border.LeftColor = System.Drawing.Color.Black
        Me.txtOrderNo.Border.LeftStyle = BorderLineStyle.Solid
        Me.txtOrderNo.Border.RightColor = System.Drawing.Color.Black
        Me.txtOrderNo.Border.RightStyle = BorderLineStyle.None
        Me.txtOrderNo.Border.TopColor = System.Drawing.Color.Black
        Me.txtOrderNo.Border.TopStyle = BorderLineStyle.Solid
        Me.txtOrderNo.CanGrow = False
        Me.txtOrderNo.Height = 0.2!
        Me.txtOrderNo.Left = 0.0!
        Me.txtOrderNo.MultiLine = False
        Me.txtOrderNo.Name = "txtOrderNo"
        Me.txtOrderNo.Style = "color: Black; text-align: right; font-size: 9pt; font-family: ＭＳ Ｐ明朝; white-space: nowrap; vertical-align: middle; "
        Me.txtOrderNo.Text = "123456789"
        Me.txtOrderNo.Top = 0.0!
        Me.txtOrderNo.Width = 0.6!
        '
        'lblCarName
        '
        Me.lblCarName.Border.BottomColor = System.Drawing.Color.Black
        Me.lblCarName.Border.BottomStyle = BorderLineStyle.Solid
        Me.lblCarName.Border.LeftColor = System.Drawing.Color.Black
        Me.lblCarName.Border.LeftStyle = BorderLineStyle.Solid
        Me.lblCarName.Border.RightColor = System.Drawing.Color.Black
        Me.lblCarName.Border.RightStyle = BorderLineStyle.None
        Me.lblCarName.Border.TopColor = System.Drawing.Color.Black
        Me.lblCarName.Border.TopStyle = BorderLineStyle.Solid
        Me.lblCarName.Height = 0.2!
        Me.lblCarName.HyperLink = Nothing
        Me.lblCarName.Left = 0.6!
        Me.lblCarName.MultiLine = False
        Me.lblCarName.Name = "lblCarName"
        Me.lblCarName.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ Ｐゴシック; white-space: nowrap; vertical-align: middle; "
        Me.lblCarName.Text = "マヅダ　プレマシー"
        Me.lblCarName.Top = 0.0!
        Me.lblCarName.Width = 1.8!
        '
        'txtShadaiBango
        '
        Me.txtShadaiBango.Border.BottomColor = System.Drawing.Color.Black
        Me.txtShadaiBango.Border.BottomStyle = BorderLineStyle.Solid
        Me.txtShadaiBango.Border.LeftColor = System.Drawing.Color.Black
        Me.txtShadaiBango.Border.LeftStyle = BorderLineStyle.Solid
        Me.txtShadaiBango.Border.RightColor = System.Drawing.Color.Black
        Me.txtShadaiBango.Border.RightStyle = BorderLineStyle.None
        Me.txtShadaiBango.Border.TopColor = System.Drawing.Color.Black
        Me.txtShadaiBango.Border.TopStyle = BorderLineStyle.Solid
        Me.txtShadaiBango.CanGrow = False
        Me.txtShadaiBango.Height = 0.2!
        Me.txtShadaiBango.Left = 2.0!
        Me.txtShadaiBango.MultiLine = False
        Me.txtShadaiBango.Name = "txtShadaiBango"
        Me.txtShadaiBango.Style = "color: Black; background-color: Gainsboro; font-size: 9pt; font-family: ＭＳ Ｐ明朝; white-space: nowrap; vertical-align: middle; "
        Me.txtShadaiBango.Text = "CustomerGroupName"
        Me.txtShadaiBango.Top = 0.5!
        Me.txtShadaiBango.Visible = False
        Me.txtShadaiBango.Width = 1.1!
        '
        'txtCustomerName
        '
        Me.txtCustomerName.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCustomerName.Border.BottomStyle = BorderLineStyle.Solid
        Me.txtCustomerName.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCustomerName.Border.LeftStyle = BorderLineStyle.Solid
        Me.txtCustomerName.Border.RightColor = System.Drawing.Color.Black
        Me.txtCustomerName.Border.RightStyle = BorderLineStyle.None
        Me.txtCustomerName.Border.TopColor = System.Drawing.Color.Black
        Me.txtCustomerName.Border.TopStyle = BorderLineStyle.Solid
        Me.txtCustomerName.CanGrow = False
        Me.txtCustomerName.Height = 0.2!
        Me.txtCustomerName.Left = 2.4!
        Me.txtCustomerName.MultiLine = False
        Me.txtCustomerName.Name = "txtCustomerName"
        Me.txtCustomerName.Style = "color: Black; font-size: 9pt; font-family: ＭＳ Ｐ明朝; white-space: nowrap; vertical-align: middle; "
        Me.txtCustomerName.Text = "CustomerGroupName"
        Me.txtCustomerName.Top = 0.0!
        Me.txtCustomerName.Width = 1.0!
        '
        'lblDateOrder
        '
        Me.lblDateOrder.Border.BottomColor = System.Drawing.Color.Black
        Me.lblDateOrder.Border.BottomStyle = BorderLineStyle.Solid
        Me.lblDateOrder.Border.LeftColor = System.Drawing.Color.Black
        Me.lblDateOrder.Border.LeftStyle = BorderLineStyle.Solid
        Me.lblDateOrder.Border.RightColor = System.Drawing.Color.Black
        Me.lblDateOrder.Border.RightStyle = BorderLineStyle.None
        Me.lblDateOrder.Border.TopColor = System.Drawing.Color.Black
        Me.lblDateOrder.Border.TopStyle = BorderLineStyle.Solid
        Me.lblDateOrder.Height = 0.2!
        Me.lblDateOrder.HyperLink = Nothing
        Me.lblDateOrder.Left = 3.4!
        Me.lblDateOrder.MultiLine = False
        Me.lblDateOrder.Name = "lblDateOrder"
        Me.lblDateOrder.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ Ｐゴシック; white-space: nowrap; vertical-align: middle; "
        Me.lblDateOrder.Text = "r99/99/99"
        Me.lblDateOrder.Top = 0.0!
        Me.lblDateOrder.Width = 0.7!
        '
        'txtStaffName
        '
        Me.txtStaffName.Border.BottomColor = System.Drawing.Color.Black
        Me.txtStaffName.Border.BottomStyle = BorderLineStyle.Solid
        Me.txtStaffName.Border.LeftColor = System.Drawing.Color.Black
        Me.txtStaffName.Border.LeftStyle = BorderLineStyle.Solid
        Me.txtStaffName.Border.RightColor = System.Drawing.Color.Black
        Me.txtStaffName.Border.RightStyle = BorderLineStyle.None
        Me.txtStaffName.Border.TopColor = System.Drawing.Color.Black
        Me.txtStaffName.Border.TopStyle = BorderLineStyle.Solid
        Me.txtStaffName.CanGrow = False
        Me.txtStaffName.Height = 0.2!
        Me.txtStaffName.Left = 4.1!
        Me.txtStaffName.MultiLine = False
        Me.txtStaffName.Name = "txtStaffName"
        Me.txtStaffName.Style = "color: Black; font-size: 9pt; font-family: ＭＳ Ｐ明朝; white-space: nowrap; vertical-align: middle; "
        Me.txtStaffName.Text = "StaffName"
        Me.txtStaffName.Top = 0.0!
        Me.txtStaffName.Width = 0.7!
        '
        'lblShirePrice
        '
        Me.lblShirePrice.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShirePrice.Border.BottomStyle = BorderLineStyle.Solid
        Me.lblShirePrice.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShirePrice.Border.LeftStyle = BorderLineStyle.Solid
        Me.lblShirePrice.Border.RightColor = System.Drawing.Color.Black
        Me.lblShirePrice.Border.RightStyle = BorderLineStyle.None
        Me.lblShirePrice.Border.TopColor = System.Drawing.Color.Black
        Me.lblShirePrice.Border.TopStyle = BorderLineStyle.Solid
        Me.lblShirePrice.Height = 0.2!
        Me.lblShirePrice.HyperLink = Nothing
        Me.lblShirePrice.Left = 4.8!
        Me.lblShirePrice.MultiLine = False
        Me.lblShirePrice.Name = "lblShirePrice"
        Me.lblShirePrice.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ ゴシック; white-space: nowrap; vertical-align: middle; "
        Me.lblShirePrice.Text = "12,345,678(12,345,678)"
        Me.lblShirePrice.Top = 0.0!
        Me.lblShirePrice.Width = 1.6!
        '
        'lblShahanPrice
        '
        Me.lblShahanPrice.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShahanPrice.Border.BottomStyle = BorderLineStyle.Solid
        Me.lblShahanPrice.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShahanPrice.Border.LeftStyle = BorderLineStyle.Solid
        Me.lblShahanPrice.Border.RightColor = System.Drawing.Color.Black
        Me.lblShahanPrice.Border.RightStyle = BorderLineStyle.None
        Me.lblShahanPrice.Border.TopColor = System.Drawing.Color.Black
        Me.lblShahanPrice.Border.TopStyle = BorderLineStyle.Solid
        Me.lblShahanPrice.Height = 0.2!
        Me.lblShahanPrice.HyperLink = Nothing
        Me.lblShahanPrice.Left = 6.4!
        Me.lblShahanPrice.MultiLine = False
        Me.lblShahanPrice.Name = "lblShahanPrice"
        Me.lblShahanPrice.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ ゴシック; white-space: nowrap; vertical-align: middle; "
        Me.lblShahanPrice.Text = "11,123,400(11,123,400)"
        Me.lblShahanPrice.Top = 0.0!
        Me.lblShahanPrice.Width = 1.6!
        '
        'lblDemo
        '
        Me.lblDemo.Border.BottomColor = System.Drawing.Color.Black
        Me.lblDemo.Border.BottomStyle = BorderLineStyle.None
        Me.lblDemo.Border.LeftColor = System.Drawing.Color.Black
        Me.lblDemo.Border.LeftStyle = BorderLineStyle.None
        Me.lblDemo.Border.RightColor = System.Drawing.Color.Black
        Me.lblDemo.Border.RightStyle = BorderLineStyle.None
        Me.lblDemo.Border.TopColor = System.Drawing.Color.Black
        Me.lblDemo.Border.TopStyle = BorderLineStyle.None
        Me.lblDemo.Height = 0.2!
        Me.lblDemo.HyperLink = Nothing
        Me.lblDemo.Left = 0.0!
        Me.lblDemo.MultiLine = False
        Me.lblDemo.Name = "lblDemo"
        Me.lblDemo.Style = "color: Gray; text-align: center; font-weight: normal; font-size: 11pt; font-family: ＭＳ Ｐ明朝; white-space: nowrap; vertical-align: middle; "
        Me.lblDemo.Text = "評価版　評価版　評価版　評価版　評価版　評価版　評価版　評価版　評価版　評価版　評価版　評価版　評価版　評価版　評価版　評価版　評価版　評価版"
        Me.lblDemo.Top = 0.0!
        Me.lblDemo.Width = 0.4!
        '
        'txtFuzokuhinTaxRitsu
        '
        Me.txtFuzokuhinTaxRitsu.Border.BottomColor = System.Drawing.Color.Black
        Me.txtFuzokuhinTaxRitsu.Border.BottomStyle = BorderLineStyle.None
        Me.txtFuzokuhinTaxRitsu.Border.LeftColor = System.Drawing.Color.Black
        Me.txtFuzokuhinTaxRitsu.Border.LeftStyle = BorderLineStyle.None
        Me.txtFuzokuhinTaxRitsu.Border.RightColor = System.Drawing.Color.Black
        Me.txtFuzokuhinTaxRitsu.Border.RightStyle = BorderLineStyle.None
        Me.txtFuzokuhinTaxRitsu.Border.TopColor = System.Drawing.Color.Black
        Me.txtFuzokuhinTaxRitsu.Border.TopStyle = BorderLineStyle.None
        Me.txtFuzokuhinTaxRitsu.CanGrow = False
        Me.txtFuzokuhinTaxRitsu.Height = 0.2!
        Me.txtFuzokuhinTaxRitsu.Left = 8.375!
        Me.txtFuzokuhinTaxRitsu.Name = "txtFuzokuhinTaxRitsu"
        Me.txtFuzokuhinTaxRitsu.Style = "color: Red; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtFuzokuhinTaxRitsu.Text = "txtCutomerName"
        Me.txtFuzokuhinTaxRitsu.Top = 0.3125!
        Me.txtFuzokuhinTaxRitsu.Visible = False
        Me.txtFuzokuhinTaxRitsu.Width = 0.2!
        '
        'txtFusokuGenkaTotal
        '
        Me.txtFusokuGenkaTotal.Border.BottomColor = System.Drawing.Color.Black
        Me.txtFusokuGenkaTotal.Border.BottomStyle = BorderLineStyle.None
        Me.txtFusokuGenkaTotal.Border.LeftColor = System.Drawing.Color.Black
        Me.txtFusokuGenkaTotal.Border.LeftStyle = BorderLineStyle.None
        Me.txtFusokuGenkaTotal.Border.RightColor = System.Drawing.Color.Black
        Me.txtFusokuGenkaTotal.Border.RightStyle = BorderLineStyle.None
        Me.txtFusokuGenkaTotal.Border.TopColor = System.Drawing.Color.Black
        Me.txtFusokuGenkaTotal.Border.TopStyle = BorderLineStyle.None
        Me.txtFusokuGenkaTotal.CanGrow = False
        Me.txtFusokuGenkaTotal.Height = 0.2!
        Me.txtFusokuGenkaTotal.Left = 8.875!
        Me.txtFusokuGenkaTotal.Name = "txtFusokuGenkaTotal"
        Me.txtFusokuGenkaTotal.Style = "color: Red; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtFusokuGenkaTotal.Text = "CustomerStaffName"
        Me.txtFusokuGenkaTotal.Top = 0.3125!
        Me.txtFusokuGenkaTotal.Visible = False
        Me.txtFusokuGenkaTotal.Width = 0.2!
        '
        'txtTokubetsuTaxRitsu
        '
        Me.txtTokubetsuTaxRitsu.Border.BottomColor = System.Drawing.Color.Black
        Me.txtTokubetsuTaxRitsu.Border.BottomStyle = BorderLineStyle.None
        Me.txtTokubetsuTaxRitsu.Border.LeftColor = System.Drawing.Color.Black
        Me.txtTokubetsuTaxRitsu.Border.LeftStyle = BorderLineStyle.None
        Me.txtTokubetsuTaxRitsu.Border.RightColor = System.Drawing.Color.Black
        Me.txtTokubetsuTaxRitsu.Border.RightStyle = BorderLineStyle.None
        Me.txtTokubetsuTaxRitsu.Border.TopColor = System.Drawing.Color.Black
        Me.txtTokubetsuTaxRitsu.Border.TopStyle = BorderLineStyle.None
        Me.txtTokubetsuTaxRitsu.CanGrow = False
        Me.txtTokubetsuTaxRitsu.Height = 0.2!
        Me.txtTokubetsuTaxRitsu.Left = 8.625!
        Me.txtTokubetsuTaxRitsu.Name = "txtTokubetsuTaxRitsu"
        Me.txtTokubetsuTaxRitsu.Style = "color: Red; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtTokubetsuTaxRitsu.Text = "CustomerGroupName"
        Me.txtTokubetsuTaxRitsu.Top = 0.3125!
        Me.txtTokubetsuTaxRitsu.Visible = False
        Me.txtTokubetsuTaxRitsu.Width = 0.2!
        '
        'txtFusokuGenkaTotalT
        '
        Me.txtFusokuGenkaTotalT.Border.BottomColor = System.Drawing.Color.Black
        Me.txtFusokuGenkaTotalT.Border.BottomStyle = BorderLineStyle.None
        Me.txtFusokuGenkaTotalT.Border.LeftColor = System.Drawing.Color.Black
        Me.txtFusokuGenkaTotalT.Border.LeftStyle = BorderLineStyle.None
        Me.txtFusokuGenkaTotalT.Border.RightColor = System.Drawing.Color.Black
        Me.txtFusokuGenkaTotalT.Border.RightStyle = BorderLineStyle.None
        Me.txtFusokuGenkaTotalT.Border.TopColor = System.Drawing.Color.Black
        Me.txtFusokuGenkaTotalT.Border.TopStyle = BorderLineStyle.None
        Me.txtFusokuGenkaTotalT.CanGrow = False
        Me.txtFusokuGenkaTotalT.Height = 0.2!
        Me.txtFusokuGenkaTotalT.Left = 8.375!
        Me.txtFusokuGenkaTotalT.Name = "txtFusokuGenkaTotalT"
        Me.txtFusokuGenkaTotalT.Style = "color: Red; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtFusokuGenkaTotalT.Text = "txtCutomerName"
        Me.txtFusokuGenkaTotalT.Top = 0.5625!
        Me.txtFusokuGenkaTotalT.Visible = False
        Me.txtFusokuGenkaTotalT.Width = 0.2!
        '
        'txtTaxHasuShori
        '
        Me.txtTaxHasuShori.Border.BottomColor = System.Drawing.Color.Black
        Me.txtTaxHasuShori.Border.BottomStyle = BorderLineStyle.None
        Me.txtTaxHasuShori.Border.LeftColor = System.Drawing.Color.Black
        Me.txtTaxHasuShori.Border.LeftStyle = BorderLineStyle.None
        Me.txtTaxHasuShori.Border.RightColor = System.Drawing.Color.Black
        Me.txtTaxHasuShori.Border.RightStyle = BorderLineStyle.None
        Me.txtTaxHasuShori.Border.TopColor = System.Drawing.Color.Black
        Me.txtTaxHasuShori.Border.TopStyle = BorderLineStyle.None
        Me.txtTaxHasuShori.CanGrow = False
        Me.txtTaxHasuShori.Height = 0.2!
        Me.txtTaxHasuShori.Left = 8.9375!
        Me.txtTaxHasuShori.Name = "txtTaxHasuShori"
        Me.txtTaxHasuShori.Style = "color: Red; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtTaxHasuShori.Text = "CustomerStaffName"
        Me.txtTaxHasuShori.Top = 0.575!
        Me.txtTaxHasuShori.Visible = False
        Me.txtTaxHasuShori.Width = 0.2!
        '
        'txtTaxHoho
        '
        Me.txtTaxHoho.Border.BottomColor = System.Drawing.Color.Black
        Me.txtTaxHoho.Border.BottomStyle = BorderLineStyle.None
        Me.txtTaxHoho.Border.LeftColor = System.Drawing.Color.Black
        Me.txtTaxHoho.Border.LeftStyle = BorderLineStyle.None
        Me.txtTaxHoho.Border.RightColor = System.Drawing.Color.Black
        Me.txtTaxHoho.Border.RightStyle = BorderLineStyle.None
        Me.txtTaxHoho.Border.TopColor = System.Drawing.Color.Black
        Me.txtTaxHoho.Border.TopStyle = BorderLineStyle.None
        Me.txtTaxHoho.CanGrow = False
        Me.txtTaxHoho.Height = 0.2!
        Me.txtTaxHoho.Left = 8.6875!
        Me.txtTaxHoho.Name = "txtTaxHoho"
        Me.txtTaxHoho.Style = "color: Red; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtTaxHoho.Text = "CustomerGroupName"
        Me.txtTaxHoho.Top = 0.575!
        Me.txtTaxHoho.Visible = False
        Me.txtTaxHoho.Width = 0.2!
        '
        'lblShohiyoHiKazeiTotalKin
        '
        Me.lblShohiyoHiKazeiTotalKin.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShohiyoHiKazeiTotalKin.Border.BottomStyle = BorderLineStyle.Solid
        Me.lblShohiyoHiKazeiTotalKin.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShohiyoHiKazeiTotalKin.Border.LeftStyle = BorderLineStyle.Solid
        Me.lblShohiyoHiKazeiTotalKin.Border.RightColor = System.Drawing.Color.Black
        Me.lblShohiyoHiKazeiTotalKin.Border.RightStyle = BorderLineStyle.None
        Me.lblShohiyoHiKazeiTotalKin.Border.TopColor = System.Drawing.Color.Black
        Me.lblShohiyoHiKazeiTotalKin.Border.TopStyle = BorderLineStyle.Solid
        Me.lblShohiyoHiKazeiTotalKin.Height = 0.2!
        Me.lblShohiyoHiKazeiTotalKin.HyperLink = Nothing
        Me.lblShohiyoHiKazeiTotalKin.Left = 8.0!
        Me.lblShohiyoHiKazeiTotalKin.MultiLine = False
        Me.lblShohiyoHiKazeiTotalKin.Name = "lblShohiyoHiKazeiTotalKin"
        Me.lblShohiyoHiKazeiTotalKin.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ ゴシック; white-space: nowrap; vertical-align: middle; "
        Me.lblShohiyoHiKazeiTotalKin.Text = "11,123,400(11,123,400)"
        Me.lblShohiyoHiKazeiTotalKin.Top = 0.0!
        Me.lblShohiyoHiKazeiTotalKin.Width = 0.9!
        '
        'lblArari
        '
        Me.lblArari.Border.BottomColor = System.Drawing.Color.Black
        Me.lblArari.Border.BottomStyle = BorderLineStyle.Solid
        Me.lblArari.Border.LeftColor = System.Drawing.Color.Black
        Me.lblArari.Border.LeftStyle = BorderLineStyle.Solid
        Me.lblArari.Border.RightColor = System.Drawing.Color.Black
        Me.lblArari.Border.RightStyle = BorderLineStyle.Solid
        Me.lblArari.Border.TopColor = System.Drawing.Color.Black
        Me.lblArari.Border.TopStyle = BorderLineStyle.Solid
        Me.lblArari.Height = 0.2!
        Me.lblArari.HyperLink = Nothing
        Me.lblArari.Left = 8.9!
        Me.lblArari.MultiLine = False
        Me.lblArari.Name = "lblArari"
        Me.lblArari.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ ゴシック; white-space: nowrap; vertical-align: middle; "
        Me.lblArari.Text = "11,123,400(11,123,400)"
        Me.lblArari.Top = 0.0!
        Me.lblArari.Width = 1.6!
        '
        'txtShohiyoHiKazeiTotalKin
        '
        Me.txtShohiyoHiKazeiTotalKin.Border.BottomColor = System.Drawing.Color.Black
        Me.txtShohiyoHiKazeiTotalKin.Border.BottomStyle = BorderLineStyle.None
        Me.txtShohiyoHiKazeiTotalKin.Border.LeftColor = System.Drawing.Color.Black
        Me.txtShohiyoHiKazeiTotalKin.Border.LeftStyle = BorderLineStyle.None
        Me.txtShohiyoHiKazeiTotalKin.Border.RightColor = System.Drawing.Color.Black
        Me.txtShohiyoHiKazeiTotalKin.Border.RightStyle = BorderLineStyle.None
        Me.txtShohiyoHiKazeiTotalKin.Border.TopColor = System.Drawing.Color.Black
        Me.txtShohiyoHiKazeiTotalKin.Border.TopStyle = BorderLineStyle.None
        Me.txtShohiyoHiKazeiTotalKin.CanGrow = False
        Me.txtShohiyoHiKazeiTotalKin.Height = 0.2!
        Me.txtShohiyoHiKazeiTotalKin.Left = 5.9375!
        Me.txtShohiyoHiKazeiTotalKin.Name = "txtShohiyoHiKazeiTotalKin"
        Me.txtShohiyoHiKazeiTotalKin.Style = "color: Blue; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtShohiyoHiKazeiTotalKin.Text = "CustomerGroupName"
        Me.txtShohiyoHiKazeiTotalKin.Top = 0.25!
        Me.txtShohiyoHiKazeiTotalKin.Visible = False
        Me.txtShohiyoHiKazeiTotalKin.Width = 0.2!
        '
        'PageFooter
        '
        Me.PageFooter.CanGrow = False
        Me.PageFooter.Height = 0.0!
        Me.PageFooter.Name = "PageFooter"
        '
        'ReportHeader1
        '
        Me.ReportHeader1.Height = 0.0!
        Me.ReportHeader1.Name = "ReportHeader1"
        '
        'ReportFooter1
        '
        Me.ReportFooter1.CanGrow = False
        Me.ReportFooter1.Controls.AddRange(New ARControl() {Me.Label7, Me.lblShirePriceRF, Me.lblShahanPriceRF, Me.lblShohiyoHiKazeiTotalKinRF, Me.lblArariRF})
        Me.ReportFooter1.Height = 0.2!
        Me.ReportFooter1.Name = "ReportFooter1"
        '
        'Label7
        '
        Me.Label7.Border.BottomColor = System.Drawing.Color.Black
        Me.Label7.Border.BottomStyle = BorderLineStyle.Solid
        Me.Label7.Border.LeftColor = System.Drawing.Color.Black
        Me.Label7.Border.LeftStyle = BorderLineStyle.Solid
        Me.Label7.Border.RightColor = System.Drawing.Color.Black
        Me.Label7.Border.RightStyle = BorderLineStyle.None
        Me.Label7.Border.TopColor = System.Drawing.Color.Black
        Me.Label7.Border.TopStyle = BorderLineStyle.Solid
        Me.Label7.Height = 0.2!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 3.4!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "text-align: center; background-color: Gainsboro; font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: middle; "
        Me.Label7.Text = "総　合　計"
        Me.Label7.Top = 0.0!
        Me.Label7.Width = 1.45!
        '
        'lblShirePriceRF
        '
        Me.lblShirePriceRF.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShirePriceRF.Border.BottomStyle = BorderLineStyle.Solid
        Me.lblShirePriceRF.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShirePriceRF.Border.LeftStyle = BorderLineStyle.Solid
        Me.lblShirePriceRF.Border.RightColor = System.Drawing.Color.Black
        Me.lblShirePriceRF.Border.RightStyle = BorderLineStyle.None
        Me.lblShirePriceRF.Border.TopColor = System.Drawing.Color.Black
        Me.lblShirePriceRF.Border.TopStyle = BorderLineStyle.Solid
        Me.lblShirePriceRF.Height = 0.2!
        Me.lblShirePriceRF.HyperLink = Nothing
        Me.lblShirePriceRF.Left = 4.8!
        Me.lblShirePriceRF.Name = "lblShirePriceRF"
        Me.lblShirePriceRF.Style = "text-align: center; background-color: Gainsboro; font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: middle; "
        Me.lblShirePriceRF.Text = "912,345,678 (912,345,678)"
        Me.lblShirePriceRF.Top = 0.0!
        Me.lblShirePriceRF.Width = 1.6!
        '
        'lblShahanPriceRF
        '
        Me.lblShahanPriceRF.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShahanPriceRF.Border.BottomStyle = BorderLineStyle.Solid
        Me.lblShahanPriceRF.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShahanPriceRF.Border.LeftStyle = BorderLineStyle.Solid
        Me.lblShahanPriceRF.Border.RightColor = System.Drawing.Color.Black
        Me.lblShahanPriceRF.Border.RightStyle = BorderLineStyle.None
        Me.lblShahanPriceRF.Border.TopColor = System.Drawing.Color.Black
        Me.lblShahanPriceRF.Border.TopStyle = BorderLineStyle.Solid
        Me.lblShahanPriceRF.Height = 0.2!
        Me.lblShahanPriceRF.HyperLink = Nothing
        Me.lblShahanPriceRF.Left = 6.4!
        Me.lblShahanPriceRF.Name = "lblShahanPriceRF"
        Me.lblShahanPriceRF.Style = "text-align: center; background-color: Gainsboro; font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: middle; "
        Me.lblShahanPriceRF.Text = "11,123,400(11,123,400)"
        Me.lblShahanPriceRF.Top = 0.0!
        Me.lblShahanPriceRF.Width = 1.6!
        '
        'lblShohiyoHiKazeiTotalKinRF
        '
        Me.lblShohiyoHiKazeiTotalKinRF.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShohiyoHiKazeiTotalKinRF.Border.BottomStyle = BorderLineStyle.Solid
        Me.lblShohiyoHiKazeiTotalKinRF.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShohiyoHiKazeiTotalKinRF.Border.LeftStyle = BorderLineStyle.Solid
        Me.lblShohiyoHiKazeiTotalKinRF.Border.RightColor = System.Drawing.Color.Black
        Me.lblShohiyoHiKazeiTotalKinRF.Border.RightStyle = BorderLineStyle.None
        Me.lblShohiyoHiKazeiTotalKinRF.Border.TopColor = System.Drawing.Color.Black
        Me.lblShohiyoHiKazeiTotalKinRF.Border.TopStyle = BorderLineStyle.Solid
        Me.lblShohiyoHiKazeiTotalKinRF.Height = 0.2!
        Me.lblShohiyoHiKazeiTotalKinRF.HyperLink = Nothing
        Me.lblShohiyoHiKazeiTotalKinRF.Left = 8.0!
        Me.lblShohiyoHiKazeiTotalKinRF.Name = "lblShohiyoHiKazeiTotalKinRF"
        Me.lblShohiyoHiKazeiTotalKinRF.Style = "text-align: center; background-color: Gainsboro; font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: middle; "
        Me.lblShohiyoHiKazeiTotalKinRF.Text = "11,123,400(11,123,400)"
        Me.lblShohiyoHiKazeiTotalKinRF.Top = 0.0!
        Me.lblShohiyoHiKazeiTotalKinRF.Width = 0.9!
        '
        'lblArariRF
        '
        Me.lblArariRF.Border.BottomColor = System.Drawing.Color.Black
        Me.lblArariRF.Border.BottomStyle = BorderLineStyle.Solid
        Me.lblArariRF.Border.LeftColor = System.Drawing.Color.Black
        Me.lblArariRF.Border.LeftStyle = BorderLineStyle.Solid
        Me.lblArariRF.Border.RightColor = System.Drawing.Color.Black
        Me.lblArariRF.Border.RightStyle = BorderLineStyle.Solid
        Me.lblArariRF.Border.TopColor = System.Drawing.Color.Black
        Me.lblArariRF.Border.TopStyle = BorderLineStyle.Solid
        Me.lblArariRF.Height = 0.2!
        Me.lblArariRF.HyperLink = Nothing
        Me.lblArariRF.Left = 8.9!
        Me.lblArariRF.Name = "lblArariRF"
        Me.lblArariRF.Style = "text-align: center; background-color: Gainsboro; font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: middle; "
        Me.lblArariRF.Text = "11,123,400(11,123,400)"
        Me.lblArariRF.Top = 0.0!
        Me.lblArariRF.Width = 1.6!
        '
        'GroupHeader1
        '
        Me.GroupHeader1.CanGrow = False
        Me.GroupHeader1.Controls.AddRange(New ARControl() {Me.txtStaffCdGH, Me.txtStaffNameGH, Me.lblTitleGH, Me.Label5, Me.Label6, Me.Label11, Me.Label13, Me.Label14, Me.Label15, Me.Label16, Me.Label12, Me.Label17})
        Me.GroupHeader1.Height = 0.39!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'txtStaffCdGH
        '
        Me.txtStaffCdGH.Border.BottomColor = System.Drawing.Color.Black
        Me.txtStaffCdGH.Border.BottomStyle = BorderLineStyle.None
        Me.txtStaffCdGH.Border.LeftColor = System.Drawing.Color.Black
        Me.txtStaffCdGH.Border.LeftStyle = BorderLineStyle.None
        Me.txtStaffCdGH.Border.RightColor = System.Drawing.Color.Black
        Me.txtStaffCdGH.Border.RightStyle = BorderLineStyle.None
        Me.txtStaffCdGH.Border.TopColor = System.Drawing.Color.Black
        Me.txtStaffCdGH.Border.TopStyle = BorderLineStyle.None
        Me.txtStaffCdGH.CanGrow = False
        Me.txtStaffCdGH.Height = 0.2!
        Me.txtStaffCdGH.Left = 2.875!
        Me.txtStaffCdGH.MultiLine = False
        Me.txtStaffCdGH.Name = "txtStaffCdGH"
        Me.txtStaffCdGH.Style = "color: Red; font-size: 9pt; font-family: ＭＳ Ｐ明朝; white-space: nowrap; vertical-align: middle; "
        Me.txtStaffCdGH.Text = "txtStaffCdGH"
        Me.txtStaffCdGH.Top = 0.0!
        Me.txtStaffCdGH.Visible = False
        Me.txtStaffCdGH.Width = 1.0!
        '
        'txtStaffNameGH
        '
        Me.txtStaffNameGH.Border.BottomColor = System.Drawing.Color.Black
        Me.txtStaffNameGH.Border.BottomStyle = BorderLineStyle.None
        Me.txtStaffNameGH.Border.LeftColor = System.Drawing.Color.Black
        Me.txtStaffNameGH.Border.LeftStyle = BorderLineStyle.None
        Me.txtStaffNameGH.Border.RightColor = System.Drawing.Color.Black
        Me.txtStaffNameGH.Border.RightStyle = BorderLineStyle.None
        Me.txtStaffNameGH.Border.TopColor = System.Drawing.Color.Black
        Me.txtStaffNameGH.Border.TopStyle = BorderLineStyle.None
        Me.txtStaffNameGH.CanGrow = False
        Me.txtStaffNameGH.Height = 0.2!
        Me.txtStaffNameGH.Left = 4.0!
        Me.txtStaffNameGH.MultiLine = False
        Me.txtStaffNameGH.Name = "txtStaffNameGH"
        Me.txtStaffNameGH.Style = "color: Red; font-size: 9pt; font-family: ＭＳ Ｐ明朝; white-space: nowrap; vertical-align: middle; "
        Me.txtStaffNameGH.Text = "txtStaffNameGH"
        Me.txtStaffNameGH.Top = 0.0!
        Me.txtStaffNameGH.Visible = False
        Me.txtStaffNameGH.Width = 1.0!
        '
        'lblTitleGH
        '
        Me.lblTitleGH.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTitleGH.Border.BottomStyle = BorderLineStyle.Solid
        Me.lblTitleGH.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTitleGH.Border.LeftStyle = BorderLineStyle.Solid
        Me.lblTitleGH.Border.RightColor = System.Drawing.Color.Black
        Me.lblTitleGH.Border.RightStyle = BorderLineStyle.Solid
        Me.lblTitleGH.Border.TopColor = System.Drawing.Color.Black
        Me.lblTitleGH.Border.TopStyle = BorderLineStyle.Solid
        Me.lblTitleGH.Height = 0.2!
        Me.lblTitleGH.HyperLink = Nothing
        Me.lblTitleGH.Left = 0.0!
        Me.lblTitleGH.Name = "lblTitleGH"
        Me.lblTitleGH.Style = "color: Black; ddo-char-set: 0; text-align: center; font-size: 9.75pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.lblTitleGH.Text = "lblTitleGH"
        Me.lblTitleGH.Top = 0.0!
        Me.lblTitleGH.Width = 2.5!
        '
        'Label5
        '
        Me.Label5.Border.BottomColor = System.Drawing.Color.Black
        Me.Label5.Border.BottomStyle = BorderLineStyle.Solid
        Me.Label5.Border.LeftColor = System.Drawing.Color.Black
        Me.Label5.Border.LeftStyle = BorderLineStyle.Solid
        Me.Label5.Border.RightColor = System.Drawing.Color.Black
        Me.Label5.Border.RightStyle = BorderLineStyle.None
        Me.Label5.Border.TopColor = System.Drawing.Color.Black
        Me.Label5.Border.TopStyle = BorderLineStyle.Solid
        Me.Label5.Height = 0.19!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 0.0!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; font-size: 9.75pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label5.Text = "CODE"
        Me.Label5.Top = 0.2!
        Me.Label5.Width = 0.6!
        '
        'Label6
        '
        Me.Label6.Border.BottomColor = System.Drawing.Color.Black
        Me.Label6.Border.BottomStyle = BorderLineStyle.Solid
        Me.Label6.Border.LeftColor = System.Drawing.Color.Black
        Me.Label6.Border.LeftStyle = BorderLineStyle.Solid
        Me.Label6.Border.RightColor = System.Drawing.Color.Black
        Me.Label6.Border.RightStyle = BorderLineStyle.None
        Me.Label6.Border.TopColor = System.Drawing.Color.Black
        Me.Label6.Border.TopStyle = BorderLineStyle.Solid
        Me.Label6.Height = 0.19!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 0.6!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; font-size: 9.75pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label6.Text = "車名・車種(車台番号)"
        Me.Label6.Top = 0.2!
        Me.Label6.Width = 1.8!
        '
        'Label11
        '
        Me.Label11.Border.BottomColor = System.Drawing.Color.Black
        Me.Label11.Border.BottomStyle = BorderLineStyle.Solid
        Me.Label11.Border.LeftColor = System.Drawing.Color.Black
        Me.Label11.Border.LeftStyle = BorderLineStyle.Solid
        Me.Label11.Border.RightColor = System.Drawing.Color.Black
        Me.Label11.Border.RightStyle = BorderLineStyle.None
        Me.Label11.Border.TopColor = System.Drawing.Color.Black
        Me.Label11.Border.TopStyle = BorderLineStyle.Solid
        Me.Label11.Height = 0.19!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 2.4!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; font-size: 9.75pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label11.Text = "顧　客　名"
        Me.Label11.Top = 0.2!
        Me.Label11.Width = 1.0!
        '
        'Label13
        '
        Me.Label13.Border.BottomColor = System.Drawing.Color.Black
        Me.Label13.Border.BottomStyle = BorderLineStyle.Solid
        Me.Label13.Border.LeftColor = System.Drawing.Color.Black
        Me.Label13.Border.LeftStyle = BorderLineStyle.Solid
        Me.Label13.Border.RightColor = System.Drawing.Color.Black
        Me.Label13.Border.RightStyle = BorderLineStyle.None
        Me.Label13.Border.TopColor = System.Drawing.Color.Black
        Me.Label13.Border.TopStyle = BorderLineStyle.Solid
        Me.Label13.Height = 0.19!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 3.4!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; font-size: 9.75pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label13.Text = "注文日付"
        Me.Label13.Top = 0.2!
        Me.Label13.Width = 0.7!
        '
        'Label14
        '
        Me.Label14.Border.BottomColor = System.Drawing.Color.Black
        Me.Label14.Border.BottomStyle = BorderLineStyle.Solid
        Me.Label14.Border.LeftColor = System.Drawing.Color.Black
        Me.Label14.Border.LeftStyle = BorderLineStyle.Solid
        Me.Label14.Border.RightColor = System.Drawing.Color.Black
        Me.Label14.Border.RightStyle = BorderLineStyle.None
        Me.Label14.Border.TopColor = System.Drawing.Color.Black
        Me.Label14.Border.TopStyle = BorderLineStyle.Solid
        Me.Label14.Height = 0.19!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 4.1!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; font-size: 9.75pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label14.Text = "担当者"
        Me.Label14.Top = 0.2!
        Me.Label14.Width = 0.7!
        '
        'Label15
        '
        Me.Label15.Border.BottomColor = System.Drawing.Color.Black
        Me.Label15.Border.BottomStyle = BorderLineStyle.Solid
        Me.Label15.Border.LeftColor = System.Drawing.Color.Black
        Me.Label15.Border.LeftStyle = BorderLineStyle.Solid
        Me.Label15.Border.RightColor = System.Drawing.Color.Black
        Me.Label15.Border.RightStyle = BorderLineStyle.None
        Me.Label15.Border.TopColor = System.Drawing.Color.Black
        Me.Label15.Border.TopStyle = BorderLineStyle.Solid
        Me.Label15.Height = 0.19!
        Me.Label15.HyperLink = Nothing
        Me.Label15.Left = 4.8!
        Me.Label15.Name = "Label15"
        Me.Label15.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; font-size: 9.75pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label15.Text = "仕入価格 (税抜)"
        Me.Label15.Top = 0.2!
        Me.Label15.Width = 1.6!
        '
        'Label16
        '
        Me.Label16.Border.BottomColor = System.Drawing.Color.Black
        Me.Label16.Border.BottomStyle = BorderLineStyle.Solid
        Me.Label16.Border.LeftColor = System.Drawing.Color.Black
        Me.Label16.Border.LeftStyle = BorderLineStyle.Solid
        Me.Label16.Border.RightColor = System.Drawing.Color.Black
        Me.Label16.Border.RightStyle = BorderLineStyle.None
        Me.Label16.Border.TopColor = System.Drawing.Color.Black
        Me.Label16.Border.TopStyle = BorderLineStyle.Solid
        Me.Label16.Height = 0.19!
        Me.Label16.HyperLink = Nothing
        Me.Label16.Left = 6.4!
        Me.Label16.Name = "Label16"
        Me.Label16.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; font-size: 9.75pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label16.Text = "車販価格(税抜)"
        Me.Label16.Top = 0.2!
        Me.Label16.Width = 1.6!
        '
        'Label12
        '
        Me.Label12.Border.BottomColor = System.Drawing.Color.Black
        Me.Label12.Border.BottomStyle = BorderLineStyle.Solid
        Me.Label12.Border.LeftColor = System.Drawing.Color.Black
        Me.Label12.Border.LeftStyle = BorderLineStyle.Solid
        Me.Label12.Border.RightColor = System.Drawing.Color.Black
        Me.Label12.Border.RightStyle = BorderLineStyle.None
        Me.Label12.Border.TopColor = System.Drawing.Color.Black
        Me.Label12.Border.TopStyle = BorderLineStyle.Solid
        Me.Label12.Height = 0.19!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 8.0!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; font-size: 9.75pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label12.Text = "非課税諸費用"
        Me.Label12.Top = 0.2!
        Me.Label12.Width = 0.9!
        '
        'Label17
        '
        Me.Label17.Border.BottomColor = System.Drawing.Color.Black
        Me.Label17.Border.BottomStyle = BorderLineStyle.Solid
        Me.Label17.Border.LeftColor = System.Drawing.Color.Black
        Me.Label17.Border.LeftStyle = BorderLineStyle.Solid
        Me.Label17.Border.RightColor = System.Drawing.Color.Black
        Me.Label17.Border.RightStyle = BorderLineStyle.Solid
        Me.Label17.Border.TopColor = System.Drawing.Color.Black
        Me.Label17.Border.TopStyle = BorderLineStyle.Solid
        Me.Label17.Height = 0.19!
        Me.Label17.HyperLink = Nothing
        Me.Label17.Left = 8.9!
        Me.Label17.Name = "Label17"
        Me.Label17.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; font-size: 9.75pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label17.Text = "粗利(税抜)"
        Me.Label17.Top = 0.2!
        Me.Label17.Width = 1.6!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.CanGrow = False
        Me.GroupFooter1.Controls.AddRange(New ARControl() {Me.lblGrpFotInfo, Me.lblShirePriceGF, Me.lblShahanPriceGF, Me.txtStaffCdGF, Me.txtStaffNameGF, Me.lblShohiyoHiKazeiTotalKinGF, Me.lblArariGF})
        Me.GroupFooter1.Height = 0.2!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'lblGrpFotInfo
        '
        Me.lblGrpFotInfo.Border.BottomColor = System.Drawing.Color.Black
        Me.lblGrpFotInfo.Border.BottomStyle = BorderLineStyle.Solid
        Me.lblGrpFotInfo.Border.LeftColor = System.Drawing.Color.Black
        Me.lblGrpFotInfo.Border.LeftStyle = BorderLineStyle.Solid
        Me.lblGrpFotInfo.Border.RightColor = System.Drawing.Color.Black
        Me.lblGrpFotInfo.Border.RightStyle = BorderLineStyle.None
        Me.lblGrpFotInfo.Border.TopColor = System.Drawing.Color.Black
        Me.lblGrpFotInfo.Border.TopStyle = BorderLineStyle.Solid
        Me.lblGrpFotInfo.Height = 0.2!
        Me.lblGrpFotInfo.HyperLink = Nothing
        Me.lblGrpFotInfo.Left = 3.4!
        Me.lblGrpFotInfo.Name = "lblGrpFotInfo"
        Me.lblGrpFotInfo.Style = "text-align: center; background-color: Gainsboro; font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: middle; "
        Me.lblGrpFotInfo.Text = "担 当 者 計"
        Me.lblGrpFotInfo.Top = 0.0!
        Me.lblGrpFotInfo.Width = 1.4!
        '
        'lblShirePriceGF
        '
        Me.lblShirePriceGF.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShirePriceGF.Border.BottomStyle = BorderLineStyle.Solid
        Me.lblShirePriceGF.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShirePriceGF.Border.LeftStyle = BorderLineStyle.Solid
        Me.lblShirePriceGF.Border.RightColor = System.Drawing.Color.Black
        Me.lblShirePriceGF.Border.RightStyle = BorderLineStyle.None
        Me.lblShirePriceGF.Border.TopColor = System.Drawing.Color.Black
        Me.lblShirePriceGF.Border.TopStyle = BorderLineStyle.Solid
        Me.lblShirePriceGF.Height = 0.2!
        Me.lblShirePriceGF.HyperLink = Nothing
        Me.lblShirePriceGF.Left = 4.8!
        Me.lblShirePriceGF.Name = "lblShirePriceGF"
        Me.lblShirePriceGF.Style = "text-align: center; background-color: Gainsboro; font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: middle; "
        Me.lblShirePriceGF.Text = "12,345,678(12,345,678)"
        Me.lblShirePriceGF.Top = 0.0!
        Me.lblShirePriceGF.Width = 1.6!
        '
        'lblShahanPriceGF
        '
        Me.lblShahanPriceGF.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShahanPriceGF.Border.BottomStyle = BorderLineStyle.Solid
        Me.lblShahanPriceGF.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShahanPriceGF.Border.LeftStyle = BorderLineStyle.Solid
        Me.lblShahanPriceGF.Border.RightColor = System.Drawing.Color.Black
        Me.lblShahanPriceGF.Border.RightStyle = BorderLineStyle.None
        Me.lblShahanPriceGF.Border.TopColor = System.Drawing.Color.Black
        Me.lblShahanPriceGF.Border.TopStyle = BorderLineStyle.Solid
        Me.lblShahanPriceGF.Height = 0.2!
        Me.lblShahanPriceGF.HyperLink = Nothing
        Me.lblShahanPriceGF.Left = 6.4!
        Me.lblShahanPriceGF.Name = "lblShahanPriceGF"
        Me.lblShahanPriceGF.Style = "text-align: center; background-color: Gainsboro; font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: middle; "
        Me.lblShahanPriceGF.Text = "11,123,400(11,123,400)"
        Me.lblShahanPriceGF.Top = 0.0!
        Me.lblShahanPriceGF.Width = 1.6!
        '
        'txtStaffCdGF
        '
        Me.txtStaffCdGF.Border.BottomColor = System.Drawing.Color.Black
        Me.txtStaffCdGF.Border.BottomStyle = BorderLineStyle.None
        Me.txtStaffCdGF.Border.LeftColor = System.Drawing.Color.Black
        Me.txtStaffCdGF.Border.LeftStyle = BorderLineStyle.None
        Me.txtStaffCdGF.Border.RightColor = System.Drawing.Color.Black
        Me.txtStaffCdGF.Border.RightStyle = BorderLineStyle.None
        Me.txtStaffCdGF.Border.TopColor = System.Drawing.Color.Black
        Me.txtStaffCdGF.Border.TopStyle = BorderLineStyle.None
        Me.txtStaffCdGF.CanGrow = False
        Me.txtStaffCdGF.Height = 0.2!
        Me.txtStaffCdGF.Left = 0.0!
        Me.txtStaffCdGF.MultiLine = False
        Me.txtStaffCdGF.Name = "txtStaffCdGF"
        Me.txtStaffCdGF.Style = "color: Red; font-size: 9pt; font-family: ＭＳ Ｐ明朝; white-space: nowrap; vertical-align: middle; "
        Me.txtStaffCdGF.Text = "txtStaffCdGF"
        Me.txtStaffCdGF.Top = 0.0!
        Me.txtStaffCdGF.Visible = False
        Me.txtStaffCdGF.Width = 1.0!
        '
        'txtStaffNameGF
        '
        Me.txtStaffNameGF.Border.BottomColor = System.Drawing.Color.Black
        Me.txtStaffNameGF.Border.BottomStyle = BorderLineStyle.None
        Me.txtStaffNameGF.Border.LeftColor = System.Drawing.Color.Black
        Me.txtStaffNameGF.Border.LeftStyle = BorderLineStyle.None
        Me.txtStaffNameGF.Border.RightColor = System.Drawing.Color.Black
        Me.txtStaffNameGF.Border.RightStyle = BorderLineStyle.None
        Me.txtStaffNameGF.Border.TopColor = System.Drawing.Color.Black
        Me.txtStaffNameGF.Border.TopStyle = BorderLineStyle.None
        Me.txtStaffNameGF.CanGrow = False
        Me.txtStaffNameGF.Height = 0.2!
        Me.txtStaffNameGF.Left = 1.125!
        Me.txtStaffNameGF.MultiLine = False
        Me.txtStaffNameGF.Name = "txtStaffNameGF"
        Me.txtStaffNameGF.Style = "color: Red; font-size: 9pt; font-family: ＭＳ Ｐ明朝; white-space: nowrap; vertical-align: middle; "
        Me.txtStaffNameGF.Text = "txtStaffNameGF"
        Me.txtStaffNameGF.Top = 0.0!
        Me.txtStaffNameGF.Visible = False
        Me.txtStaffNameGF.Width = 1.0!
        '
        'lblShohiyoHiKazeiTotalKinGF
        '
        Me.lblShohiyoHiKazeiTotalKinGF.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShohiyoHiKazeiTotalKinGF.Border.BottomStyle = BorderLineStyle.Solid
        Me.lblShohiyoHiKazeiTotalKinGF.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShohiyoHiKazeiTotalKinGF.Border.LeftStyle = BorderLineStyle.Solid
        Me.lblShohiyoHiKazeiTotalKinGF.Border.RightColor = System.Drawing.Color.Black
        Me.lblShohiyoHiKazeiTotalKinGF.Border.RightStyle = BorderLineStyle.None
        Me.lblShohiyoHiKazeiTotalKinGF.Border.TopColor = System.Drawing.Color.Black
        Me.lblShohiyoHiKazeiTotalKinGF.Border.TopStyle = BorderLineStyle.Solid
        Me.lblShohiyoHiKazeiTotalKinGF.Height = 0.2!
        Me.lblShohiyoHiKazeiTotalKinGF.HyperLink = Nothing
        Me.lblShohiyoHiKazeiTotalKinGF.Left = 8.0!
        Me.lblShohiyoHiKazeiTotalKinGF.Name = "lblShohiyoHiKazeiTotalKinGF"
        Me.lblShohiyoHiKazeiTotalKinGF.Style = "text-align: center; background-color: Gainsboro; font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: middle; "
        Me.lblShohiyoHiKazeiTotalKinGF.Text = "11,123,400(11,123,400)"
        Me.lblShohiyoHiKazeiTotalKinGF.Top = 0.0!
        Me.lblShohiyoHiKazeiTotalKinGF.Width = 0.9!
        '
        'lblArariGF
        '
        Me.lblArariGF.Border.BottomColor = System.Drawing.Color.Black
        Me.lblArariGF.Border.BottomStyle = BorderLineStyle.Solid
        Me.lblArariGF.Border.LeftColor = System.Drawing.Color.Black
        Me.lblArariGF.Border.LeftStyle = BorderLineStyle.Solid
        Me.lblArariGF.Border.RightColor = System.Drawing.Color.Black
        Me.lblArariGF.Border.RightStyle = BorderLineStyle.Solid
        Me.lblArariGF.Border.TopColor = System.Drawing.Color.Black
        Me.lblArariGF.Border.TopStyle = BorderLineStyle.Solid
        Me.lblArariGF.Height = 0.2!
        Me.lblArariGF.HyperLink = Nothing
        Me.lblArariGF.Left = 8.9!
        Me.lblArariGF.Name = "lblArariGF"
        Me.lblArariGF.Style = "text-align: center; background-color: Gainsboro; font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: middle; "
        Me.lblArariGF.Text = "11,123,400(11,123,400)"
        Me.lblArariGF.Top = 0.0!
        Me.lblArariGF.Width = 1.6!
        '
        'ComRptDtShahanLineT2
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 10.5!
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Black; font-family: MS UI Gothic; ddo-char-set: 128; ", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold; ", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold; ", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold; ", "Heading3", "Normal"))
        CType(Me.Category, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSokoKyoriPH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDateShakenPH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSoHaikiryoView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSoHaikiryo2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHaikiryoUnit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGradeType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDateShiire, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShireKbn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSalePrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSalePrice2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShirePrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSoHaikiryo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShireTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDateOrder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCarName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPayAllKin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCarKindNm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaxTotalKin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGendokiKatashiki, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSokoKyori, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDateShaken, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDateEstimate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAll_TotalKin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOrderNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCarName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShadaiBango, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustomerName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDateOrder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStaffName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShirePrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShahanPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDemo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFuzokuhinTaxRitsu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFusokuGenkaTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTokubetsuTaxRitsu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFusokuGenkaTotalT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaxHasuShori, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaxHoho, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShohiyoHiKazeiTotalKin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblArari, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShohiyoHiKazeiTotalKin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShirePriceRF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShahanPriceRF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShohiyoHiKazeiTotalKinRF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblArariRF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStaffCdGH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStaffNameGH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitleGH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGrpFotInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShirePriceGF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShahanPriceGF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStaffCdGF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStaffNameGF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShohiyoHiKazeiTotalKinGF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblArariGF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub
#End Region

End Class
