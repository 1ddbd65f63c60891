Partial Public Class ComRptDtZaikoCarMfLine
    Inherits DataDynamics.ActiveReports.ActiveReport3
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ComRptDtZaikoCarMfLine))
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.Category = New DataDynamics.ActiveReports.Label
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.lblTitle = New DataDynamics.ActiveReports.Label
        Me.lblPages = New DataDynamics.ActiveReports.Label
        Me.ReportInfo = New DataDynamics.ActiveReports.ReportInfo
        Me.Label5 = New DataDynamics.ActiveReports.Label
        Me.Label6 = New DataDynamics.ActiveReports.Label
        Me.Label7 = New DataDynamics.ActiveReports.Label
        Me.lblSales = New DataDynamics.ActiveReports.Label
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.Label9 = New DataDynamics.ActiveReports.Label
        Me.lblSokoKyoriPH = New DataDynamics.ActiveReports.Label
        Me.lblDateShakenPH = New DataDynamics.ActiveReports.Label
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.Label11 = New DataDynamics.ActiveReports.Label
        Me.Label12 = New DataDynamics.ActiveReports.Label
        Me.Label14 = New DataDynamics.ActiveReports.Label
        Me.lblNotesPH = New DataDynamics.ActiveReports.Label
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.lblDateShiire = New DataDynamics.ActiveReports.Label
        Me.lblCarName = New DataDynamics.ActiveReports.Label
        Me.lblKatashiki = New DataDynamics.ActiveReports.Label
        Me.lblGendokiKatashiki = New DataDynamics.ActiveReports.Label
        Me.lblShadaiBango = New DataDynamics.ActiveReports.Label
        Me.lblShirePrice = New DataDynamics.ActiveReports.Label
        Me.lblSokoKyori = New DataDynamics.ActiveReports.Label
        Me.lblCustCarIdKey = New DataDynamics.ActiveReports.Label
        Me.lblBodyColor = New DataDynamics.ActiveReports.Label
        Me.lblHensokuki = New DataDynamics.ActiveReports.Label
        Me.lblDateShaken = New DataDynamics.ActiveReports.Label
        Me.txtHaikiryoUnit2 = New DataDynamics.ActiveReports.TextBox
        Me.txtSoHaikiryoView2 = New DataDynamics.ActiveReports.TextBox
        Me.txtHensokuki = New DataDynamics.ActiveReports.TextBox
        Me.txtShonenNen = New DataDynamics.ActiveReports.TextBox
        Me.txtShonenGengo = New DataDynamics.ActiveReports.TextBox
        Me.txtShonenTuki = New DataDynamics.ActiveReports.TextBox
        Me.txtSoHaikiryoView1 = New DataDynamics.ActiveReports.TextBox
        Me.txtSoHaikiryo2 = New DataDynamics.ActiveReports.TextBox
        Me.txtHaikiryoUnit1 = New DataDynamics.ActiveReports.TextBox
        Me.txtGradeType = New DataDynamics.ActiveReports.TextBox
        Me.txtOrderNo = New DataDynamics.ActiveReports.TextBox
        Me.txtDateShiire = New DataDynamics.ActiveReports.TextBox
        Me.txtShireKbn = New DataDynamics.ActiveReports.TextBox
        Me.txtSalePrice = New DataDynamics.ActiveReports.TextBox
        Me.txtSalePrice2 = New DataDynamics.ActiveReports.TextBox
        Me.txtShirePrice = New DataDynamics.ActiveReports.TextBox
        Me.txtSoHaikiryo1 = New DataDynamics.ActiveReports.TextBox
        Me.txtShireTax = New DataDynamics.ActiveReports.TextBox
        Me.txtDateOrder = New DataDynamics.ActiveReports.TextBox
        Me.txtCarName = New DataDynamics.ActiveReports.TextBox
        Me.txtBodyColor = New DataDynamics.ActiveReports.TextBox
        Me.txtCarKindNm = New DataDynamics.ActiveReports.TextBox
        Me.txtSokoKyoriShiire = New DataDynamics.ActiveReports.TextBox
        Me.txtTelNo = New DataDynamics.ActiveReports.TextBox
        Me.txtCityName = New DataDynamics.ActiveReports.TextBox
        Me.txtPrefName = New DataDynamics.ActiveReports.TextBox
        Me.txtCustCarIdKey = New DataDynamics.ActiveReports.TextBox
        Me.lblGradeType = New DataDynamics.ActiveReports.Label
        Me.txtNotes = New DataDynamics.ActiveReports.TextBox
        Me.lblHaikiryo = New DataDynamics.ActiveReports.Label
        Me.lblHatsuToroku = New DataDynamics.ActiveReports.Label
        Me.lblSalePrice = New DataDynamics.ActiveReports.Label
        Me.lblNotes = New DataDynamics.ActiveReports.Label
        Me.txtKatashiki = New DataDynamics.ActiveReports.TextBox
        Me.txtGendokiKatashiki = New DataDynamics.ActiveReports.TextBox
        Me.txtSokoKyori = New DataDynamics.ActiveReports.TextBox
        Me.txtShadaiBango = New DataDynamics.ActiveReports.TextBox
        Me.txtDateShaken = New DataDynamics.ActiveReports.TextBox
        Me.lblDemo = New DataDynamics.ActiveReports.Label
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
        Me.txtTaxTotalKin = New DataDynamics.ActiveReports.TextBox
        Me.txtDateEstimate = New DataDynamics.ActiveReports.TextBox
        Me.txtAll_TotalKin = New DataDynamics.ActiveReports.TextBox
        Me.lblDateInfo = New DataDynamics.ActiveReports.Label
        CType(Me.Category, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSokoKyoriPH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDateShakenPH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNotesPH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDateShiire, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCarName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKatashiki, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGendokiKatashiki, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShadaiBango, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShirePrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSokoKyori, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCustCarIdKey, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBodyColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHensokuki, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDateShaken, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHaikiryoUnit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSoHaikiryoView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHensokuki, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShonenNen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShonenGengo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShonenTuki, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSoHaikiryoView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSoHaikiryo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHaikiryoUnit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGradeType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOrderNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDateShiire, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShireKbn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSalePrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSalePrice2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShirePrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSoHaikiryo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShireTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDateOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCarName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBodyColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCarKindNm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSokoKyoriShiire, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTelNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCityName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPrefName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustCarIdKey, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGradeType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHaikiryo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHatsuToroku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSalePrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKatashiki, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGendokiKatashiki, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSokoKyori, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShadaiBango, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDateShaken, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDemo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaxTotalKin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDateEstimate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAll_TotalKin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDateInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Category, Me.Label1, Me.lblTitle, Me.lblPages, Me.ReportInfo, Me.Label5, Me.Label6, Me.Label7, Me.lblSales, Me.Label3, Me.Label2, Me.Label9, Me.lblSokoKyoriPH, Me.lblDateShakenPH, Me.Label4, Me.Label11, Me.Label12, Me.Label14, Me.lblNotesPH, Me.lblDateInfo})
        Me.PageHeader.Height = 0.98!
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
        Me.Category.Text = "仕入日付"
        Me.Category.Top = 0.6!
        Me.Category.Width = 0.8!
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
        Me.Label1.Left = 0.8!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; fo" & _
            "nt-size: 9.75pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label1.Text = "車　名　・　車　種"
        Me.Label1.Top = 0.6!
        Me.Label1.Width = 2.9!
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
        Me.lblTitle.Left = 0.1!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-weight: bold; font-size: 20.25pt; font-family: ＭＳ Ｐ明朝; "
        Me.lblTitle.Text = "Label3"
        Me.lblTitle.Top = 0.2!
        Me.lblTitle.Width = 5.5625!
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
        Me.ReportInfo.Left = 7.5!
        Me.ReportInfo.Name = "ReportInfo"
        Me.ReportInfo.Style = "text-align: right; vertical-align: middle; "
        Me.ReportInfo.Top = 0.0!
        Me.ReportInfo.Width = 3.0!
        '
        'Label5
        '
        Me.Label5.Border.BottomColor = System.Drawing.Color.Black
        Me.Label5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label5.Border.LeftColor = System.Drawing.Color.Black
        Me.Label5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label5.Border.RightColor = System.Drawing.Color.Black
        Me.Label5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label5.Border.TopColor = System.Drawing.Color.Black
        Me.Label5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label5.Height = 0.19!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 0.0!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: WhiteSmoke; f" & _
            "ont-size: 9.75pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.Label5.Text = "CODE"
        Me.Label5.Top = 0.79!
        Me.Label5.Width = 0.8!
        '
        'Label6
        '
        Me.Label6.Border.BottomColor = System.Drawing.Color.Black
        Me.Label6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label6.Border.LeftColor = System.Drawing.Color.Black
        Me.Label6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label6.Border.RightColor = System.Drawing.Color.Black
        Me.Label6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label6.Border.TopColor = System.Drawing.Color.Black
        Me.Label6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label6.Height = 0.19!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 0.8!
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = True
        Me.Label6.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: WhiteSmoke; f" & _
            "ont-size: 9.75pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.Label6.Text = "塗　　　　色"
        Me.Label6.Top = 0.79!
        Me.Label6.Width = 1.8!
        '
        'Label7
        '
        Me.Label7.Border.BottomColor = System.Drawing.Color.Black
        Me.Label7.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label7.Border.LeftColor = System.Drawing.Color.Black
        Me.Label7.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label7.Border.RightColor = System.Drawing.Color.Black
        Me.Label7.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label7.Border.TopColor = System.Drawing.Color.Black
        Me.Label7.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label7.Height = 0.19!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 2.6!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: WhiteSmoke; f" & _
            "ont-size: 9.75pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.Label7.Text = "変　速　器"
        Me.Label7.Top = 0.79!
        Me.Label7.Width = 1.1!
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
        Me.lblSales.Left = 3.7!
        Me.lblSales.Name = "lblSales"
        Me.lblSales.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; fo" & _
            "nt-size: 9.75pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.lblSales.Text = "型　　式"
        Me.lblSales.Top = 0.6!
        Me.lblSales.Width = 1.1!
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
        Me.Label3.Height = 0.19!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 4.8!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; fo" & _
            "nt-size: 9.75pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label3.Text = "原 動 機 型 式"
        Me.Label3.Top = 0.6!
        Me.Label3.Width = 1.0!
        '
        'Label2
        '
        Me.Label2.Border.BottomColor = System.Drawing.Color.Black
        Me.Label2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label2.Border.LeftColor = System.Drawing.Color.Black
        Me.Label2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label2.Border.RightColor = System.Drawing.Color.Black
        Me.Label2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label2.Border.TopColor = System.Drawing.Color.Black
        Me.Label2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label2.Height = 0.19!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 5.8!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; fo" & _
            "nt-size: 9.75pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label2.Text = "車 台 番 号"
        Me.Label2.Top = 0.6!
        Me.Label2.Width = 0.95!
        '
        'Label9
        '
        Me.Label9.Border.BottomColor = System.Drawing.Color.Black
        Me.Label9.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label9.Border.LeftColor = System.Drawing.Color.Black
        Me.Label9.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label9.Border.RightColor = System.Drawing.Color.Black
        Me.Label9.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label9.Border.TopColor = System.Drawing.Color.Black
        Me.Label9.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label9.Height = 0.19!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 6.75!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; fo" & _
            "nt-size: 9.75pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label9.Text = "仕入価格 (税抜)"
        Me.Label9.Top = 0.6!
        Me.Label9.Width = 1.5!
        '
        'lblSokoKyoriPH
        '
        Me.lblSokoKyoriPH.Border.BottomColor = System.Drawing.Color.Black
        Me.lblSokoKyoriPH.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblSokoKyoriPH.Border.LeftColor = System.Drawing.Color.Black
        Me.lblSokoKyoriPH.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblSokoKyoriPH.Border.RightColor = System.Drawing.Color.Black
        Me.lblSokoKyoriPH.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSokoKyoriPH.Border.TopColor = System.Drawing.Color.Black
        Me.lblSokoKyoriPH.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblSokoKyoriPH.Height = 0.19!
        Me.lblSokoKyoriPH.HyperLink = Nothing
        Me.lblSokoKyoriPH.Left = 8.25!
        Me.lblSokoKyoriPH.Name = "lblSokoKyoriPH"
        Me.lblSokoKyoriPH.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; fo" & _
            "nt-size: 9.75pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.lblSokoKyoriPH.Text = "走行距離(仕入時)"
        Me.lblSokoKyoriPH.Top = 0.6!
        Me.lblSokoKyoriPH.Width = 1.5!
        '
        'lblDateShakenPH
        '
        Me.lblDateShakenPH.Border.BottomColor = System.Drawing.Color.Black
        Me.lblDateShakenPH.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDateShakenPH.Border.LeftColor = System.Drawing.Color.Black
        Me.lblDateShakenPH.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDateShakenPH.Border.RightColor = System.Drawing.Color.Black
        Me.lblDateShakenPH.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDateShakenPH.Border.TopColor = System.Drawing.Color.Black
        Me.lblDateShakenPH.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDateShakenPH.Height = 0.19!
        Me.lblDateShakenPH.HyperLink = Nothing
        Me.lblDateShakenPH.Left = 9.75!
        Me.lblDateShakenPH.Name = "lblDateShakenPH"
        Me.lblDateShakenPH.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; fo" & _
            "nt-size: 9.75pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.lblDateShakenPH.Text = "車検満了日"
        Me.lblDateShakenPH.Top = 0.6!
        Me.lblDateShakenPH.Width = 0.75!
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
        Me.Label4.Left = 3.7!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: WhiteSmoke; f" & _
            "ont-size: 9.75pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.Label4.Text = "グ レ ー ド"
        Me.Label4.Top = 0.79!
        Me.Label4.Width = 1.1!
        '
        'Label11
        '
        Me.Label11.Border.BottomColor = System.Drawing.Color.Black
        Me.Label11.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label11.Border.LeftColor = System.Drawing.Color.Black
        Me.Label11.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label11.Border.RightColor = System.Drawing.Color.Black
        Me.Label11.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label11.Border.TopColor = System.Drawing.Color.Black
        Me.Label11.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label11.Height = 0.19!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 4.8!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: WhiteSmoke; f" & _
            "ont-size: 9.75pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.Label11.Text = "排 気 量"
        Me.Label11.Top = 0.79!
        Me.Label11.Width = 1.0!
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
        Me.Label12.Height = 0.19!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 5.8!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: WhiteSmoke; f" & _
            "ont-size: 9.75pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.Label12.Text = "初登録年月"
        Me.Label12.Top = 0.79!
        Me.Label12.Width = 0.95!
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
        Me.Label14.Height = 0.19!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 6.75!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: WhiteSmoke; f" & _
            "ont-size: 9.75pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.Label14.Text = "販売価格　(価格2)"
        Me.Label14.Top = 0.79!
        Me.Label14.Width = 1.5!
        '
        'lblNotesPH
        '
        Me.lblNotesPH.Border.BottomColor = System.Drawing.Color.Black
        Me.lblNotesPH.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblNotesPH.Border.LeftColor = System.Drawing.Color.Black
        Me.lblNotesPH.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblNotesPH.Border.RightColor = System.Drawing.Color.Black
        Me.lblNotesPH.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblNotesPH.Border.TopColor = System.Drawing.Color.Black
        Me.lblNotesPH.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblNotesPH.Height = 0.19!
        Me.lblNotesPH.HyperLink = Nothing
        Me.lblNotesPH.Left = 8.25!
        Me.lblNotesPH.Name = "lblNotesPH"
        Me.lblNotesPH.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: WhiteSmoke; f" & _
            "ont-size: 9.75pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.lblNotesPH.Text = "備　　　考"
        Me.lblNotesPH.Top = 0.79!
        Me.lblNotesPH.Width = 2.25!
        '
        'Detail
        '
        Me.Detail.CanGrow = False
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblDateShiire, Me.lblCarName, Me.lblKatashiki, Me.lblGendokiKatashiki, Me.lblShadaiBango, Me.lblShirePrice, Me.lblSokoKyori, Me.lblCustCarIdKey, Me.lblBodyColor, Me.lblHensokuki, Me.lblDateShaken, Me.txtHaikiryoUnit2, Me.txtSoHaikiryoView2, Me.txtHensokuki, Me.txtShonenNen, Me.txtShonenGengo, Me.txtShonenTuki, Me.txtSoHaikiryoView1, Me.txtSoHaikiryo2, Me.txtHaikiryoUnit1, Me.txtGradeType, Me.txtOrderNo, Me.txtDateShiire, Me.txtShireKbn, Me.txtSalePrice, Me.txtSalePrice2, Me.txtShirePrice, Me.txtSoHaikiryo1, Me.txtShireTax, Me.txtDateOrder, Me.txtCarName, Me.txtBodyColor, Me.txtCarKindNm, Me.txtSokoKyoriShiire, Me.txtTelNo, Me.txtCityName, Me.txtPrefName, Me.txtCustCarIdKey, Me.lblGradeType, Me.txtNotes, Me.lblHaikiryo, Me.lblHatsuToroku, Me.lblSalePrice, Me.lblNotes, Me.txtKatashiki, Me.txtGendokiKatashiki, Me.txtSokoKyori, Me.txtShadaiBango, Me.txtDateShaken, Me.lblDemo, Me.txtTaxTotalKin, Me.txtDateEstimate, Me.txtAll_TotalKin})
        Me.Detail.Height = 0.4!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'lblDateShiire
        '
        Me.lblDateShiire.Border.BottomColor = System.Drawing.Color.Black
        Me.lblDateShiire.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDateShiire.Border.LeftColor = System.Drawing.Color.Black
        Me.lblDateShiire.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDateShiire.Border.RightColor = System.Drawing.Color.Black
        Me.lblDateShiire.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDateShiire.Border.TopColor = System.Drawing.Color.Black
        Me.lblDateShiire.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDateShiire.Height = 0.2!
        Me.lblDateShiire.HyperLink = Nothing
        Me.lblDateShiire.Left = 0.0!
        Me.lblDateShiire.Name = "lblDateShiire"
        Me.lblDateShiire.Style = "text-align: center; background-color: Gainsboro; font-size: 9pt; font-family: ＭＳ" & _
            " Ｐゴシック; vertical-align: middle; "
        Me.lblDateShiire.Text = "yyyy/mm/dd"
        Me.lblDateShiire.Top = 0.0!
        Me.lblDateShiire.Width = 0.8!
        '
        'lblCarName
        '
        Me.lblCarName.Border.BottomColor = System.Drawing.Color.Black
        Me.lblCarName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCarName.Border.LeftColor = System.Drawing.Color.Black
        Me.lblCarName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCarName.Border.RightColor = System.Drawing.Color.Black
        Me.lblCarName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCarName.Border.TopColor = System.Drawing.Color.Black
        Me.lblCarName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCarName.Height = 0.2!
        Me.lblCarName.HyperLink = Nothing
        Me.lblCarName.Left = 0.8!
        Me.lblCarName.Name = "lblCarName"
        Me.lblCarName.Style = "text-align: left; background-color: Gainsboro; font-size: 9pt; font-family: ＭＳ Ｐ" & _
            "ゴシック; vertical-align: middle; "
        Me.lblCarName.Text = "マヅダ　プレマシー"
        Me.lblCarName.Top = 0.0!
        Me.lblCarName.Width = 2.9!
        '
        'lblKatashiki
        '
        Me.lblKatashiki.Border.BottomColor = System.Drawing.Color.Black
        Me.lblKatashiki.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblKatashiki.Border.LeftColor = System.Drawing.Color.Black
        Me.lblKatashiki.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblKatashiki.Border.RightColor = System.Drawing.Color.Black
        Me.lblKatashiki.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKatashiki.Border.TopColor = System.Drawing.Color.Black
        Me.lblKatashiki.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblKatashiki.Height = 0.2!
        Me.lblKatashiki.HyperLink = Nothing
        Me.lblKatashiki.Left = 3.7!
        Me.lblKatashiki.Name = "lblKatashiki"
        Me.lblKatashiki.Style = "text-align: left; background-color: Gainsboro; font-size: 9pt; font-family: ＭＳ Ｐ" & _
            "ゴシック; vertical-align: middle; "
        Me.lblKatashiki.Text = "UA-FB15"
        Me.lblKatashiki.Top = 0.0!
        Me.lblKatashiki.Width = 1.1!
        '
        'lblGendokiKatashiki
        '
        Me.lblGendokiKatashiki.Border.BottomColor = System.Drawing.Color.Black
        Me.lblGendokiKatashiki.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblGendokiKatashiki.Border.LeftColor = System.Drawing.Color.Black
        Me.lblGendokiKatashiki.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblGendokiKatashiki.Border.RightColor = System.Drawing.Color.Black
        Me.lblGendokiKatashiki.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblGendokiKatashiki.Border.TopColor = System.Drawing.Color.Black
        Me.lblGendokiKatashiki.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblGendokiKatashiki.Height = 0.2!
        Me.lblGendokiKatashiki.HyperLink = Nothing
        Me.lblGendokiKatashiki.Left = 4.8!
        Me.lblGendokiKatashiki.Name = "lblGendokiKatashiki"
        Me.lblGendokiKatashiki.Style = "text-align: left; background-color: Gainsboro; font-size: 9pt; font-family: ＭＳ Ｐ" & _
            "ゴシック; vertical-align: middle; "
        Me.lblGendokiKatashiki.Text = "GC15"
        Me.lblGendokiKatashiki.Top = 0.0!
        Me.lblGendokiKatashiki.Width = 1.0!
        '
        'lblShadaiBango
        '
        Me.lblShadaiBango.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShadaiBango.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblShadaiBango.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShadaiBango.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblShadaiBango.Border.RightColor = System.Drawing.Color.Black
        Me.lblShadaiBango.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShadaiBango.Border.TopColor = System.Drawing.Color.Black
        Me.lblShadaiBango.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblShadaiBango.Height = 0.2!
        Me.lblShadaiBango.HyperLink = Nothing
        Me.lblShadaiBango.Left = 5.8!
        Me.lblShadaiBango.Name = "lblShadaiBango"
        Me.lblShadaiBango.Style = "text-align: left; background-color: Gainsboro; font-size: 9pt; font-family: ＭＳ Ｐ" & _
            "ゴシック; vertical-align: middle; "
        Me.lblShadaiBango.Text = "FB15-386476"
        Me.lblShadaiBango.Top = 0.0!
        Me.lblShadaiBango.Width = 0.95!
        '
        'lblShirePrice
        '
        Me.lblShirePrice.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShirePrice.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblShirePrice.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShirePrice.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblShirePrice.Border.RightColor = System.Drawing.Color.Black
        Me.lblShirePrice.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShirePrice.Border.TopColor = System.Drawing.Color.Black
        Me.lblShirePrice.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblShirePrice.Height = 0.2!
        Me.lblShirePrice.HyperLink = Nothing
        Me.lblShirePrice.Left = 6.75!
        Me.lblShirePrice.Name = "lblShirePrice"
        Me.lblShirePrice.Style = "text-align: center; background-color: Gainsboro; font-size: 9pt; font-family: ＭＳ" & _
            " ゴシック; vertical-align: middle; "
        Me.lblShirePrice.Text = "12,345,678 (12,345,678)"
        Me.lblShirePrice.Top = 0.0!
        Me.lblShirePrice.Width = 1.5!
        '
        'lblSokoKyori
        '
        Me.lblSokoKyori.Border.BottomColor = System.Drawing.Color.Black
        Me.lblSokoKyori.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblSokoKyori.Border.LeftColor = System.Drawing.Color.Black
        Me.lblSokoKyori.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblSokoKyori.Border.RightColor = System.Drawing.Color.Black
        Me.lblSokoKyori.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSokoKyori.Border.TopColor = System.Drawing.Color.Black
        Me.lblSokoKyori.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblSokoKyori.Height = 0.2!
        Me.lblSokoKyori.HyperLink = Nothing
        Me.lblSokoKyori.Left = 8.25!
        Me.lblSokoKyori.Name = "lblSokoKyori"
        Me.lblSokoKyori.Style = "text-align: center; background-color: Gainsboro; font-size: 9pt; font-family: ＭＳ " & _
            "ゴシック; vertical-align: middle; "
        Me.lblSokoKyori.Text = "11,123,400(11,123,400)"
        Me.lblSokoKyori.Top = 0.0!
        Me.lblSokoKyori.Width = 1.5!
        '
        'lblCustCarIdKey
        '
        Me.lblCustCarIdKey.Border.BottomColor = System.Drawing.Color.Black
        Me.lblCustCarIdKey.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCustCarIdKey.Border.LeftColor = System.Drawing.Color.Black
        Me.lblCustCarIdKey.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCustCarIdKey.Border.RightColor = System.Drawing.Color.Black
        Me.lblCustCarIdKey.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCustCarIdKey.Border.TopColor = System.Drawing.Color.Black
        Me.lblCustCarIdKey.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCustCarIdKey.Height = 0.2!
        Me.lblCustCarIdKey.HyperLink = Nothing
        Me.lblCustCarIdKey.Left = 0.0!
        Me.lblCustCarIdKey.Name = "lblCustCarIdKey"
        Me.lblCustCarIdKey.Style = "text-align: right; background-color: WhiteSmoke; font-size: 9pt; font-family: ＭＳ" & _
            " Ｐ明朝; vertical-align: middle; "
        Me.lblCustCarIdKey.Text = "123456789"
        Me.lblCustCarIdKey.Top = 0.2!
        Me.lblCustCarIdKey.Width = 0.8!
        '
        'lblBodyColor
        '
        Me.lblBodyColor.Border.BottomColor = System.Drawing.Color.Black
        Me.lblBodyColor.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblBodyColor.Border.LeftColor = System.Drawing.Color.Black
        Me.lblBodyColor.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblBodyColor.Border.RightColor = System.Drawing.Color.Black
        Me.lblBodyColor.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblBodyColor.Border.TopColor = System.Drawing.Color.Black
        Me.lblBodyColor.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblBodyColor.Height = 0.2!
        Me.lblBodyColor.HyperLink = Nothing
        Me.lblBodyColor.Left = 0.8!
        Me.lblBodyColor.Name = "lblBodyColor"
        Me.lblBodyColor.Style = "text-align: left; background-color: WhiteSmoke; font-size: 9pt; font-family: ＭＳ Ｐ" & _
            "明朝; vertical-align: middle; "
        Me.lblBodyColor.Text = "シルバーホワイト"
        Me.lblBodyColor.Top = 0.2!
        Me.lblBodyColor.Width = 1.8!
        '
        'lblHensokuki
        '
        Me.lblHensokuki.Border.BottomColor = System.Drawing.Color.Black
        Me.lblHensokuki.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblHensokuki.Border.LeftColor = System.Drawing.Color.Black
        Me.lblHensokuki.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblHensokuki.Border.RightColor = System.Drawing.Color.Black
        Me.lblHensokuki.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHensokuki.Border.TopColor = System.Drawing.Color.Black
        Me.lblHensokuki.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblHensokuki.Height = 0.2!
        Me.lblHensokuki.HyperLink = Nothing
        Me.lblHensokuki.Left = 2.6!
        Me.lblHensokuki.Name = "lblHensokuki"
        Me.lblHensokuki.Style = "text-align: left; background-color: WhiteSmoke; font-size: 9pt; font-family: ＭＳ Ｐ" & _
            "明朝; vertical-align: middle; "
        Me.lblHensokuki.Text = "000-0000-0000"
        Me.lblHensokuki.Top = 0.2!
        Me.lblHensokuki.Width = 1.1!
        '
        'lblDateShaken
        '
        Me.lblDateShaken.Border.BottomColor = System.Drawing.Color.Black
        Me.lblDateShaken.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDateShaken.Border.LeftColor = System.Drawing.Color.Black
        Me.lblDateShaken.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDateShaken.Border.RightColor = System.Drawing.Color.Black
        Me.lblDateShaken.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDateShaken.Border.TopColor = System.Drawing.Color.Black
        Me.lblDateShaken.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDateShaken.Height = 0.2!
        Me.lblDateShaken.HyperLink = Nothing
        Me.lblDateShaken.Left = 9.75!
        Me.lblDateShaken.Name = "lblDateShaken"
        Me.lblDateShaken.Style = "text-align: center; background-color: Gainsboro; font-size: 9pt; font-family: ＭＳ" & _
            " Ｐゴシック; vertical-align: middle; "
        Me.lblDateShaken.Text = "GEE/MM/DD"
        Me.lblDateShaken.Top = 0.0!
        Me.lblDateShaken.Width = 0.75!
        '
        'txtHaikiryoUnit2
        '
        Me.txtHaikiryoUnit2.Border.BottomColor = System.Drawing.Color.Black
        Me.txtHaikiryoUnit2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHaikiryoUnit2.Border.LeftColor = System.Drawing.Color.Black
        Me.txtHaikiryoUnit2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHaikiryoUnit2.Border.RightColor = System.Drawing.Color.Black
        Me.txtHaikiryoUnit2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHaikiryoUnit2.Border.TopColor = System.Drawing.Color.Black
        Me.txtHaikiryoUnit2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHaikiryoUnit2.CanGrow = False
        Me.txtHaikiryoUnit2.Height = 0.2!
        Me.txtHaikiryoUnit2.Left = 7.625!
        Me.txtHaikiryoUnit2.Name = "txtHaikiryoUnit2"
        Me.txtHaikiryoUnit2.Style = "color: Maroon; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtHaikiryoUnit2.Text = "txtCityCd"
        Me.txtHaikiryoUnit2.Top = 0.5!
        Me.txtHaikiryoUnit2.Visible = False
        Me.txtHaikiryoUnit2.Width = 0.2!
        '
        'txtSoHaikiryoView2
        '
        Me.txtSoHaikiryoView2.Border.BottomColor = System.Drawing.Color.Black
        Me.txtSoHaikiryoView2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSoHaikiryoView2.Border.LeftColor = System.Drawing.Color.Black
        Me.txtSoHaikiryoView2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSoHaikiryoView2.Border.RightColor = System.Drawing.Color.Black
        Me.txtSoHaikiryoView2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSoHaikiryoView2.Border.TopColor = System.Drawing.Color.Black
        Me.txtSoHaikiryoView2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSoHaikiryoView2.CanGrow = False
        Me.txtSoHaikiryoView2.Height = 0.2!
        Me.txtSoHaikiryoView2.Left = 7.375!
        Me.txtSoHaikiryoView2.Name = "txtSoHaikiryoView2"
        Me.txtSoHaikiryoView2.Style = "color: Maroon; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtSoHaikiryoView2.Text = "txtPostNo"
        Me.txtSoHaikiryoView2.Top = 0.5!
        Me.txtSoHaikiryoView2.Visible = False
        Me.txtSoHaikiryoView2.Width = 0.2!
        '
        'txtHensokuki
        '
        Me.txtHensokuki.Border.BottomColor = System.Drawing.Color.Black
        Me.txtHensokuki.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHensokuki.Border.LeftColor = System.Drawing.Color.Black
        Me.txtHensokuki.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHensokuki.Border.RightColor = System.Drawing.Color.Black
        Me.txtHensokuki.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHensokuki.Border.TopColor = System.Drawing.Color.Black
        Me.txtHensokuki.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHensokuki.CanGrow = False
        Me.txtHensokuki.Height = 0.2!
        Me.txtHensokuki.Left = 7.875!
        Me.txtHensokuki.Name = "txtHensokuki"
        Me.txtHensokuki.Style = "color: Maroon; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtHensokuki.Text = "txtChoikiName"
        Me.txtHensokuki.Top = 0.5625!
        Me.txtHensokuki.Visible = False
        Me.txtHensokuki.Width = 0.2!
        '
        'txtShonenNen
        '
        Me.txtShonenNen.Border.BottomColor = System.Drawing.Color.Black
        Me.txtShonenNen.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShonenNen.Border.LeftColor = System.Drawing.Color.Black
        Me.txtShonenNen.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShonenNen.Border.RightColor = System.Drawing.Color.Black
        Me.txtShonenNen.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShonenNen.Border.TopColor = System.Drawing.Color.Black
        Me.txtShonenNen.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShonenNen.CanGrow = False
        Me.txtShonenNen.Height = 0.2!
        Me.txtShonenNen.Left = 8.4375!
        Me.txtShonenNen.Name = "txtShonenNen"
        Me.txtShonenNen.Style = "color: Maroon; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtShonenNen.Text = "Banchi"
        Me.txtShonenNen.Top = 0.625!
        Me.txtShonenNen.Visible = False
        Me.txtShonenNen.Width = 0.2!
        '
        'txtShonenGengo
        '
        Me.txtShonenGengo.Border.BottomColor = System.Drawing.Color.Black
        Me.txtShonenGengo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShonenGengo.Border.LeftColor = System.Drawing.Color.Black
        Me.txtShonenGengo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShonenGengo.Border.RightColor = System.Drawing.Color.Black
        Me.txtShonenGengo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShonenGengo.Border.TopColor = System.Drawing.Color.Black
        Me.txtShonenGengo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShonenGengo.CanGrow = False
        Me.txtShonenGengo.Height = 0.2!
        Me.txtShonenGengo.Left = 8.25!
        Me.txtShonenGengo.Name = "txtShonenGengo"
        Me.txtShonenGengo.Style = "color: Maroon; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtShonenGengo.Text = "BuillName"
        Me.txtShonenGengo.Top = 0.5625!
        Me.txtShonenGengo.Visible = False
        Me.txtShonenGengo.Width = 0.2!
        '
        'txtShonenTuki
        '
        Me.txtShonenTuki.Border.BottomColor = System.Drawing.Color.Black
        Me.txtShonenTuki.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShonenTuki.Border.LeftColor = System.Drawing.Color.Black
        Me.txtShonenTuki.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShonenTuki.Border.RightColor = System.Drawing.Color.Black
        Me.txtShonenTuki.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShonenTuki.Border.TopColor = System.Drawing.Color.Black
        Me.txtShonenTuki.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShonenTuki.CanGrow = False
        Me.txtShonenTuki.Height = 0.2!
        Me.txtShonenTuki.Left = 8.75!
        Me.txtShonenTuki.Name = "txtShonenTuki"
        Me.txtShonenTuki.Style = "color: Maroon; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtShonenTuki.Text = "RoomNo"
        Me.txtShonenTuki.Top = 0.5625!
        Me.txtShonenTuki.Visible = False
        Me.txtShonenTuki.Width = 0.2!
        '
        'txtSoHaikiryoView1
        '
        Me.txtSoHaikiryoView1.Border.BottomColor = System.Drawing.Color.Black
        Me.txtSoHaikiryoView1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSoHaikiryoView1.Border.LeftColor = System.Drawing.Color.Black
        Me.txtSoHaikiryoView1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSoHaikiryoView1.Border.RightColor = System.Drawing.Color.Black
        Me.txtSoHaikiryoView1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSoHaikiryoView1.Border.TopColor = System.Drawing.Color.Black
        Me.txtSoHaikiryoView1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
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
        Me.txtSoHaikiryo2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSoHaikiryo2.Border.LeftColor = System.Drawing.Color.Black
        Me.txtSoHaikiryo2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSoHaikiryo2.Border.RightColor = System.Drawing.Color.Black
        Me.txtSoHaikiryo2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSoHaikiryo2.Border.TopColor = System.Drawing.Color.Black
        Me.txtSoHaikiryo2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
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
        Me.txtHaikiryoUnit1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHaikiryoUnit1.Border.LeftColor = System.Drawing.Color.Black
        Me.txtHaikiryoUnit1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHaikiryoUnit1.Border.RightColor = System.Drawing.Color.Black
        Me.txtHaikiryoUnit1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHaikiryoUnit1.Border.TopColor = System.Drawing.Color.Black
        Me.txtHaikiryoUnit1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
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
        Me.txtGradeType.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGradeType.Border.LeftColor = System.Drawing.Color.Black
        Me.txtGradeType.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGradeType.Border.RightColor = System.Drawing.Color.Black
        Me.txtGradeType.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGradeType.Border.TopColor = System.Drawing.Color.Black
        Me.txtGradeType.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGradeType.CanGrow = False
        Me.txtGradeType.DataField = "DTL_CD"
        Me.txtGradeType.Height = 0.1875!
        Me.txtGradeType.Left = 5.125!
        Me.txtGradeType.Name = "txtGradeType"
        Me.txtGradeType.Style = "color: Blue; text-align: center; font-size: 8pt; font-family: ＭＳ Ｐ明朝; vertical-" & _
            "align: middle; "
        Me.txtGradeType.Text = "ＡＢＣＤＥＦ－１２３４５６７"
        Me.txtGradeType.Top = 0.5625!
        Me.txtGradeType.Visible = False
        Me.txtGradeType.Width = 0.1875!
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
        Me.txtOrderNo.Left = 8.9375!
        Me.txtOrderNo.Name = "txtOrderNo"
        Me.txtOrderNo.Style = "color: Blue; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtOrderNo.Text = "CustomerGroupName"
        Me.txtOrderNo.Top = 1.0!
        Me.txtOrderNo.Visible = False
        Me.txtOrderNo.Width = 0.2!
        '
        'txtDateShiire
        '
        Me.txtDateShiire.Border.BottomColor = System.Drawing.Color.Black
        Me.txtDateShiire.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDateShiire.Border.LeftColor = System.Drawing.Color.Black
        Me.txtDateShiire.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDateShiire.Border.RightColor = System.Drawing.Color.Black
        Me.txtDateShiire.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDateShiire.Border.TopColor = System.Drawing.Color.Black
        Me.txtDateShiire.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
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
        Me.txtShireKbn.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShireKbn.Border.LeftColor = System.Drawing.Color.Black
        Me.txtShireKbn.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShireKbn.Border.RightColor = System.Drawing.Color.Black
        Me.txtShireKbn.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShireKbn.Border.TopColor = System.Drawing.Color.Black
        Me.txtShireKbn.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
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
        Me.txtSalePrice.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSalePrice.Border.LeftColor = System.Drawing.Color.Black
        Me.txtSalePrice.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSalePrice.Border.RightColor = System.Drawing.Color.Black
        Me.txtSalePrice.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSalePrice.Border.TopColor = System.Drawing.Color.Black
        Me.txtSalePrice.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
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
        Me.txtSalePrice2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSalePrice2.Border.LeftColor = System.Drawing.Color.Black
        Me.txtSalePrice2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSalePrice2.Border.RightColor = System.Drawing.Color.Black
        Me.txtSalePrice2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSalePrice2.Border.TopColor = System.Drawing.Color.Black
        Me.txtSalePrice2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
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
        Me.txtShirePrice.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShirePrice.Border.LeftColor = System.Drawing.Color.Black
        Me.txtShirePrice.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShirePrice.Border.RightColor = System.Drawing.Color.Black
        Me.txtShirePrice.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShirePrice.Border.TopColor = System.Drawing.Color.Black
        Me.txtShirePrice.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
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
        Me.txtSoHaikiryo1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSoHaikiryo1.Border.LeftColor = System.Drawing.Color.Black
        Me.txtSoHaikiryo1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSoHaikiryo1.Border.RightColor = System.Drawing.Color.Black
        Me.txtSoHaikiryo1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSoHaikiryo1.Border.TopColor = System.Drawing.Color.Black
        Me.txtSoHaikiryo1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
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
        Me.txtShireTax.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShireTax.Border.LeftColor = System.Drawing.Color.Black
        Me.txtShireTax.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShireTax.Border.RightColor = System.Drawing.Color.Black
        Me.txtShireTax.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShireTax.Border.TopColor = System.Drawing.Color.Black
        Me.txtShireTax.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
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
        Me.txtDateOrder.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDateOrder.Border.LeftColor = System.Drawing.Color.Black
        Me.txtDateOrder.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDateOrder.Border.RightColor = System.Drawing.Color.Black
        Me.txtDateOrder.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDateOrder.Border.TopColor = System.Drawing.Color.Black
        Me.txtDateOrder.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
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
        Me.txtCarName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCarName.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCarName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCarName.Border.RightColor = System.Drawing.Color.Black
        Me.txtCarName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCarName.Border.TopColor = System.Drawing.Color.Black
        Me.txtCarName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCarName.CanGrow = False
        Me.txtCarName.Height = 0.1875!
        Me.txtCarName.Left = 5.625!
        Me.txtCarName.Name = "txtCarName"
        Me.txtCarName.Style = "color: Blue; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtCarName.Text = "CustomerGroupName"
        Me.txtCarName.Top = 0.5625!
        Me.txtCarName.Visible = False
        Me.txtCarName.Width = 0.2!
        '
        'txtBodyColor
        '
        Me.txtBodyColor.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBodyColor.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBodyColor.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBodyColor.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBodyColor.Border.RightColor = System.Drawing.Color.Black
        Me.txtBodyColor.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBodyColor.Border.TopColor = System.Drawing.Color.Black
        Me.txtBodyColor.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBodyColor.CanGrow = False
        Me.txtBodyColor.Height = 0.2!
        Me.txtBodyColor.Left = 5.375!
        Me.txtBodyColor.Name = "txtBodyColor"
        Me.txtBodyColor.Style = "color: Blue; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtBodyColor.Text = "CustomerGroupName"
        Me.txtBodyColor.Top = 0.5625!
        Me.txtBodyColor.Visible = False
        Me.txtBodyColor.Width = 0.2!
        '
        'txtCarKindNm
        '
        Me.txtCarKindNm.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCarKindNm.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCarKindNm.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCarKindNm.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCarKindNm.Border.RightColor = System.Drawing.Color.Black
        Me.txtCarKindNm.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCarKindNm.Border.TopColor = System.Drawing.Color.Black
        Me.txtCarKindNm.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCarKindNm.CanGrow = False
        Me.txtCarKindNm.Height = 0.2!
        Me.txtCarKindNm.Left = 5.875!
        Me.txtCarKindNm.Name = "txtCarKindNm"
        Me.txtCarKindNm.Style = "color: Blue; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtCarKindNm.Text = "CustomerGroupName"
        Me.txtCarKindNm.Top = 0.5625!
        Me.txtCarKindNm.Visible = False
        Me.txtCarKindNm.Width = 0.2!
        '
        'txtSokoKyoriShiire
        '
        Me.txtSokoKyoriShiire.Border.BottomColor = System.Drawing.Color.Black
        Me.txtSokoKyoriShiire.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSokoKyoriShiire.Border.LeftColor = System.Drawing.Color.Black
        Me.txtSokoKyoriShiire.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSokoKyoriShiire.Border.RightColor = System.Drawing.Color.Black
        Me.txtSokoKyoriShiire.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSokoKyoriShiire.Border.TopColor = System.Drawing.Color.Black
        Me.txtSokoKyoriShiire.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSokoKyoriShiire.CanGrow = False
        Me.txtSokoKyoriShiire.Height = 0.2!
        Me.txtSokoKyoriShiire.Left = 9.0!
        Me.txtSokoKyoriShiire.Name = "txtSokoKyoriShiire"
        Me.txtSokoKyoriShiire.Style = "color: Maroon; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtSokoKyoriShiire.Text = "RoomNo"
        Me.txtSokoKyoriShiire.Top = 0.625!
        Me.txtSokoKyoriShiire.Visible = False
        Me.txtSokoKyoriShiire.Width = 0.2!
        '
        'txtTelNo
        '
        Me.txtTelNo.Border.BottomColor = System.Drawing.Color.Black
        Me.txtTelNo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTelNo.Border.LeftColor = System.Drawing.Color.Black
        Me.txtTelNo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTelNo.Border.RightColor = System.Drawing.Color.Black
        Me.txtTelNo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTelNo.Border.TopColor = System.Drawing.Color.Black
        Me.txtTelNo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTelNo.CanGrow = False
        Me.txtTelNo.Height = 0.2!
        Me.txtTelNo.Left = 9.1875!
        Me.txtTelNo.Name = "txtTelNo"
        Me.txtTelNo.Style = "color: Maroon; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtTelNo.Text = "RoomNo"
        Me.txtTelNo.Top = 0.5625!
        Me.txtTelNo.Visible = False
        Me.txtTelNo.Width = 0.2!
        '
        'txtCityName
        '
        Me.txtCityName.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCityName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCityName.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCityName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCityName.Border.RightColor = System.Drawing.Color.Black
        Me.txtCityName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCityName.Border.TopColor = System.Drawing.Color.Black
        Me.txtCityName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCityName.CanGrow = False
        Me.txtCityName.Height = 0.2!
        Me.txtCityName.Left = 9.75!
        Me.txtCityName.Name = "txtCityName"
        Me.txtCityName.Style = "color: Maroon; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtCityName.Text = "RoomNo"
        Me.txtCityName.Top = 0.625!
        Me.txtCityName.Visible = False
        Me.txtCityName.Width = 0.2!
        '
        'txtPrefName
        '
        Me.txtPrefName.Border.BottomColor = System.Drawing.Color.Black
        Me.txtPrefName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPrefName.Border.LeftColor = System.Drawing.Color.Black
        Me.txtPrefName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPrefName.Border.RightColor = System.Drawing.Color.Black
        Me.txtPrefName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPrefName.Border.TopColor = System.Drawing.Color.Black
        Me.txtPrefName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPrefName.CanGrow = False
        Me.txtPrefName.Height = 0.2!
        Me.txtPrefName.Left = 9.5!
        Me.txtPrefName.Name = "txtPrefName"
        Me.txtPrefName.Style = "color: Maroon; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtPrefName.Text = "RoomNo"
        Me.txtPrefName.Top = 0.5!
        Me.txtPrefName.Visible = False
        Me.txtPrefName.Width = 0.2!
        '
        'txtCustCarIdKey
        '
        Me.txtCustCarIdKey.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCustCarIdKey.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustCarIdKey.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCustCarIdKey.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustCarIdKey.Border.RightColor = System.Drawing.Color.Black
        Me.txtCustCarIdKey.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustCarIdKey.Border.TopColor = System.Drawing.Color.Black
        Me.txtCustCarIdKey.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustCarIdKey.CanGrow = False
        Me.txtCustCarIdKey.Height = 0.2!
        Me.txtCustCarIdKey.Left = 3.0!
        Me.txtCustCarIdKey.Name = "txtCustCarIdKey"
        Me.txtCustCarIdKey.Style = "color: Blue; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtCustCarIdKey.Text = "CustomerGroupName"
        Me.txtCustCarIdKey.Top = 0.625!
        Me.txtCustCarIdKey.Visible = False
        Me.txtCustCarIdKey.Width = 0.2!
        '
        'lblGradeType
        '
        Me.lblGradeType.Border.BottomColor = System.Drawing.Color.Black
        Me.lblGradeType.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblGradeType.Border.LeftColor = System.Drawing.Color.Black
        Me.lblGradeType.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblGradeType.Border.RightColor = System.Drawing.Color.Black
        Me.lblGradeType.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblGradeType.Border.TopColor = System.Drawing.Color.Black
        Me.lblGradeType.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblGradeType.Height = 0.2!
        Me.lblGradeType.HyperLink = Nothing
        Me.lblGradeType.Left = 3.7!
        Me.lblGradeType.Name = "lblGradeType"
        Me.lblGradeType.Style = "text-align: left; background-color: WhiteSmoke; font-size: 9pt; font-family: ＭＳ Ｐ" & _
            "明朝; vertical-align: middle; "
        Me.lblGradeType.Text = "000-0000-0000"
        Me.lblGradeType.Top = 0.2!
        Me.lblGradeType.Width = 1.1!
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
        Me.txtNotes.Left = 9.9375!
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Style = "color: Maroon; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtNotes.Text = "RoomNo"
        Me.txtNotes.Top = 0.625!
        Me.txtNotes.Visible = False
        Me.txtNotes.Width = 0.2!
        '
        'lblHaikiryo
        '
        Me.lblHaikiryo.Border.BottomColor = System.Drawing.Color.Black
        Me.lblHaikiryo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblHaikiryo.Border.LeftColor = System.Drawing.Color.Black
        Me.lblHaikiryo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblHaikiryo.Border.RightColor = System.Drawing.Color.Black
        Me.lblHaikiryo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHaikiryo.Border.TopColor = System.Drawing.Color.Black
        Me.lblHaikiryo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblHaikiryo.Height = 0.2!
        Me.lblHaikiryo.HyperLink = Nothing
        Me.lblHaikiryo.Left = 4.8!
        Me.lblHaikiryo.Name = "lblHaikiryo"
        Me.lblHaikiryo.Style = "text-align: center; background-color: WhiteSmoke; font-size: 9pt; font-family: ＭＳ" & _
            " Ｐ明朝; vertical-align: middle; "
        Me.lblHaikiryo.Text = "000-0000-0000"
        Me.lblHaikiryo.Top = 0.2!
        Me.lblHaikiryo.Width = 1.0!
        '
        'lblHatsuToroku
        '
        Me.lblHatsuToroku.Border.BottomColor = System.Drawing.Color.Black
        Me.lblHatsuToroku.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblHatsuToroku.Border.LeftColor = System.Drawing.Color.Black
        Me.lblHatsuToroku.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblHatsuToroku.Border.RightColor = System.Drawing.Color.Black
        Me.lblHatsuToroku.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHatsuToroku.Border.TopColor = System.Drawing.Color.Black
        Me.lblHatsuToroku.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblHatsuToroku.Height = 0.2!
        Me.lblHatsuToroku.HyperLink = Nothing
        Me.lblHatsuToroku.Left = 5.8!
        Me.lblHatsuToroku.Name = "lblHatsuToroku"
        Me.lblHatsuToroku.Style = "text-align: center; background-color: WhiteSmoke; font-size: 9pt; font-family: ＭＳ" & _
            " Ｐ明朝; vertical-align: middle; "
        Me.lblHatsuToroku.Text = "H11年11月"
        Me.lblHatsuToroku.Top = 0.2!
        Me.lblHatsuToroku.Width = 0.95!
        '
        'lblSalePrice
        '
        Me.lblSalePrice.Border.BottomColor = System.Drawing.Color.Black
        Me.lblSalePrice.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblSalePrice.Border.LeftColor = System.Drawing.Color.Black
        Me.lblSalePrice.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblSalePrice.Border.RightColor = System.Drawing.Color.Black
        Me.lblSalePrice.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSalePrice.Border.TopColor = System.Drawing.Color.Black
        Me.lblSalePrice.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblSalePrice.Height = 0.2!
        Me.lblSalePrice.HyperLink = Nothing
        Me.lblSalePrice.Left = 6.75!
        Me.lblSalePrice.Name = "lblSalePrice"
        Me.lblSalePrice.Style = "text-align: center; background-color: WhiteSmoke; font-size: 9pt; font-family: ＭＳ" & _
            " 明朝; vertical-align: middle; "
        Me.lblSalePrice.Text = "12,345,678(12,345,678)"
        Me.lblSalePrice.Top = 0.2!
        Me.lblSalePrice.Width = 1.5!
        '
        'lblNotes
        '
        Me.lblNotes.Border.BottomColor = System.Drawing.Color.Black
        Me.lblNotes.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblNotes.Border.LeftColor = System.Drawing.Color.Black
        Me.lblNotes.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblNotes.Border.RightColor = System.Drawing.Color.Black
        Me.lblNotes.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblNotes.Border.TopColor = System.Drawing.Color.Black
        Me.lblNotes.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblNotes.Height = 0.2!
        Me.lblNotes.HyperLink = Nothing
        Me.lblNotes.Left = 8.25!
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Style = "text-align: left; background-color: WhiteSmoke; font-size: 9pt; font-family: ＭＳ Ｐ" & _
            "明朝; vertical-align: middle; "
        Me.lblNotes.Text = "0000-00-0000"
        Me.lblNotes.Top = 0.2!
        Me.lblNotes.Width = 2.25!
        '
        'txtKatashiki
        '
        Me.txtKatashiki.Border.BottomColor = System.Drawing.Color.Black
        Me.txtKatashiki.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKatashiki.Border.LeftColor = System.Drawing.Color.Black
        Me.txtKatashiki.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKatashiki.Border.RightColor = System.Drawing.Color.Black
        Me.txtKatashiki.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKatashiki.Border.TopColor = System.Drawing.Color.Black
        Me.txtKatashiki.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKatashiki.CanGrow = False
        Me.txtKatashiki.Height = 0.2!
        Me.txtKatashiki.Left = 4.6875!
        Me.txtKatashiki.Name = "txtKatashiki"
        Me.txtKatashiki.Style = "color: Blue; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtKatashiki.Text = "CustomerGroupName"
        Me.txtKatashiki.Top = 0.75!
        Me.txtKatashiki.Visible = False
        Me.txtKatashiki.Width = 0.2!
        '
        'txtGendokiKatashiki
        '
        Me.txtGendokiKatashiki.Border.BottomColor = System.Drawing.Color.Black
        Me.txtGendokiKatashiki.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGendokiKatashiki.Border.LeftColor = System.Drawing.Color.Black
        Me.txtGendokiKatashiki.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGendokiKatashiki.Border.RightColor = System.Drawing.Color.Black
        Me.txtGendokiKatashiki.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGendokiKatashiki.Border.TopColor = System.Drawing.Color.Black
        Me.txtGendokiKatashiki.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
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
        Me.txtSokoKyori.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSokoKyori.Border.LeftColor = System.Drawing.Color.Black
        Me.txtSokoKyori.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSokoKyori.Border.RightColor = System.Drawing.Color.Black
        Me.txtSokoKyori.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSokoKyori.Border.TopColor = System.Drawing.Color.Black
        Me.txtSokoKyori.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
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
        'txtShadaiBango
        '
        Me.txtShadaiBango.Border.BottomColor = System.Drawing.Color.Black
        Me.txtShadaiBango.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShadaiBango.Border.LeftColor = System.Drawing.Color.Black
        Me.txtShadaiBango.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShadaiBango.Border.RightColor = System.Drawing.Color.Black
        Me.txtShadaiBango.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShadaiBango.Border.TopColor = System.Drawing.Color.Black
        Me.txtShadaiBango.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShadaiBango.CanGrow = False
        Me.txtShadaiBango.Height = 0.1875!
        Me.txtShadaiBango.Left = 5.625!
        Me.txtShadaiBango.Name = "txtShadaiBango"
        Me.txtShadaiBango.Style = "color: Blue; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtShadaiBango.Text = "CustomerGroupName"
        Me.txtShadaiBango.Top = 0.8875!
        Me.txtShadaiBango.Visible = False
        Me.txtShadaiBango.Width = 0.2!
        '
        'txtDateShaken
        '
        Me.txtDateShaken.Border.BottomColor = System.Drawing.Color.Black
        Me.txtDateShaken.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDateShaken.Border.LeftColor = System.Drawing.Color.Black
        Me.txtDateShaken.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDateShaken.Border.RightColor = System.Drawing.Color.Black
        Me.txtDateShaken.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDateShaken.Border.TopColor = System.Drawing.Color.Black
        Me.txtDateShaken.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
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
        Me.lblDemo.Left = 0.0!
        Me.lblDemo.Name = "lblDemo"
        Me.lblDemo.Style = "color: Gray; text-align: center; font-weight: normal; font-size: 22pt; font-family" & _
            ": ＭＳ Ｐ明朝; white-space: nowrap; vertical-align: middle; "
        Me.lblDemo.Text = "評価版　評価版　評価版　評価版　評価版　評価版　評価版　評価版　評価版"
        Me.lblDemo.Top = 0.0!
        Me.lblDemo.Width = 0.5!
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0.0!
        Me.PageFooter.Name = "PageFooter"
        '
        'txtTaxTotalKin
        '
        Me.txtTaxTotalKin.Border.BottomColor = System.Drawing.Color.Black
        Me.txtTaxTotalKin.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTaxTotalKin.Border.LeftColor = System.Drawing.Color.Black
        Me.txtTaxTotalKin.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTaxTotalKin.Border.RightColor = System.Drawing.Color.Black
        Me.txtTaxTotalKin.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTaxTotalKin.Border.TopColor = System.Drawing.Color.Black
        Me.txtTaxTotalKin.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTaxTotalKin.CanGrow = False
        Me.txtTaxTotalKin.Height = 0.2!
        Me.txtTaxTotalKin.Left = 9.375!
        Me.txtTaxTotalKin.Name = "txtTaxTotalKin"
        Me.txtTaxTotalKin.Style = "color: Maroon; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtTaxTotalKin.Text = "RoomNo"
        Me.txtTaxTotalKin.Top = 1.0625!
        Me.txtTaxTotalKin.Visible = False
        Me.txtTaxTotalKin.Width = 0.2!
        '
        'txtDateEstimate
        '
        Me.txtDateEstimate.Border.BottomColor = System.Drawing.Color.Black
        Me.txtDateEstimate.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDateEstimate.Border.LeftColor = System.Drawing.Color.Black
        Me.txtDateEstimate.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDateEstimate.Border.RightColor = System.Drawing.Color.Black
        Me.txtDateEstimate.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDateEstimate.Border.TopColor = System.Drawing.Color.Black
        Me.txtDateEstimate.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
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
        Me.txtAll_TotalKin.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAll_TotalKin.Border.LeftColor = System.Drawing.Color.Black
        Me.txtAll_TotalKin.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAll_TotalKin.Border.RightColor = System.Drawing.Color.Black
        Me.txtAll_TotalKin.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAll_TotalKin.Border.TopColor = System.Drawing.Color.Black
        Me.txtAll_TotalKin.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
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
        'lblDateInfo
        '
        Me.lblDateInfo.Border.BottomColor = System.Drawing.Color.Black
        Me.lblDateInfo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDateInfo.Border.LeftColor = System.Drawing.Color.Black
        Me.lblDateInfo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDateInfo.Border.RightColor = System.Drawing.Color.Black
        Me.lblDateInfo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDateInfo.Border.TopColor = System.Drawing.Color.Black
        Me.lblDateInfo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDateInfo.Height = 0.2!
        Me.lblDateInfo.HyperLink = Nothing
        Me.lblDateInfo.Left = 6.5!
        Me.lblDateInfo.MultiLine = False
        Me.lblDateInfo.Name = "lblDateInfo"
        Me.lblDateInfo.Style = "text-decoration: none; text-align: right; font-size: 9pt; vertical-align: bottom; "
        Me.lblDateInfo.Text = "※車販日付：注文データ字は注文日付、見積データ字は見積日付"
        Me.lblDateInfo.Top = 0.35!
        Me.lblDateInfo.Width = 4.0!
        '
        'ComRptDtZaikoCarMfLine
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 10.5!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; co" & _
                    "lor: Black; font-family: MS UI Gothic; ddo-char-set: 128; ", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold; ", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold; ", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold; ", "Heading3", "Normal"))
        CType(Me.Category, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSokoKyoriPH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDateShakenPH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNotesPH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDateShiire, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCarName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblKatashiki, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGendokiKatashiki, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShadaiBango, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShirePrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSokoKyori, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCustCarIdKey, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBodyColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHensokuki, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDateShaken, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHaikiryoUnit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSoHaikiryoView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHensokuki, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShonenNen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShonenGengo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShonenTuki, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSoHaikiryoView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSoHaikiryo2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHaikiryoUnit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGradeType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOrderNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDateShiire, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShireKbn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSalePrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSalePrice2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShirePrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSoHaikiryo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShireTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDateOrder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCarName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBodyColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCarKindNm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSokoKyoriShiire, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTelNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCityName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPrefName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustCarIdKey, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGradeType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHaikiryo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHatsuToroku, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSalePrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKatashiki, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGendokiKatashiki, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSokoKyori, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShadaiBango, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDateShaken, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDemo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaxTotalKin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDateEstimate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAll_TotalKin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDateInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
