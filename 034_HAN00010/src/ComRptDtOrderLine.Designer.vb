<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ComRptDtOrderLine
    Inherits DataDynamics.ActiveReports.ActiveReport3

    'Form はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter

    'メモ: 以下のプロシージャは ActiveReports デザイナで必要です。
    'ActiveReports デザイナを使用して変更することができます。
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ComRptDtOrderLine))
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.lblDateHD = New DataDynamics.ActiveReports.Label
        Me.Label5 = New DataDynamics.ActiveReports.Label
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.lblTitle = New DataDynamics.ActiveReports.Label
        Me.lblPages = New DataDynamics.ActiveReports.Label
        Me.ReportInfo = New DataDynamics.ActiveReports.ReportInfo
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.lblSales = New DataDynamics.ActiveReports.Label
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.Label9 = New DataDynamics.ActiveReports.Label
        Me.Label10 = New DataDynamics.ActiveReports.Label
        Me.Label13 = New DataDynamics.ActiveReports.Label
        Me.Label11 = New DataDynamics.ActiveReports.Label
        Me.Label12 = New DataDynamics.ActiveReports.Label
        Me.Label14 = New DataDynamics.ActiveReports.Label
        Me.lblTotalNyukinGaku = New DataDynamics.ActiveReports.Label
        Me.Label15 = New DataDynamics.ActiveReports.Label
        Me.Label16 = New DataDynamics.ActiveReports.Label
        Me.Label17 = New DataDynamics.ActiveReports.Label
        Me.Label6 = New DataDynamics.ActiveReports.Label
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.shpDetailBack1 = New DataDynamics.ActiveReports.Shape
        Me.txtOrderNo = New DataDynamics.ActiveReports.TextBox
        Me.lblDemo = New DataDynamics.ActiveReports.Label
        Me.txtOutDate = New DataDynamics.ActiveReports.TextBox
        Me.txtTotalGokeiGaku = New DataDynamics.ActiveReports.TextBox
        Me.txtTotalZeinukiGaku = New DataDynamics.ActiveReports.TextBox
        Me.txtTotalKazeiTaishoGaku = New DataDynamics.ActiveReports.TextBox
        Me.txtTotalTaxGaku = New DataDynamics.ActiveReports.TextBox
        Me.txtTotalHikazeiTaishoGaku = New DataDynamics.ActiveReports.TextBox
        Me.txtTotalKazeiTaishoGakuGenka = New DataDynamics.ActiveReports.TextBox
        Me.txtArariTax = New DataDynamics.ActiveReports.TextBox
        Me.txtTotalHikazeiTaishoGakuGenka = New DataDynamics.ActiveReports.TextBox
        Me.txtArariNonTax = New DataDynamics.ActiveReports.TextBox
        Me.txtArariTotal = New DataDynamics.ActiveReports.TextBox
        Me.txtTotalNyukinGaku = New DataDynamics.ActiveReports.TextBox
        Me.txtMinyukinGaku = New DataDynamics.ActiveReports.TextBox
        Me.txtSeikyuKbnNm = New DataDynamics.ActiveReports.TextBox
        Me.txtUriageKbnNm = New DataDynamics.ActiveReports.TextBox
        Me.txtPageGH = New DataDynamics.ActiveReports.TextBox
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
        CType(Me.lblDateHD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalNyukinGaku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOrderNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDemo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOutDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalGokeiGaku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalZeinukiGaku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalKazeiTaishoGaku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalTaxGaku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalHikazeiTaishoGaku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalKazeiTaishoGakuGenka, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtArariTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalHikazeiTaishoGakuGenka, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtArariNonTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtArariTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalNyukinGaku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMinyukinGaku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSeikyuKbnNm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUriageKbnNm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageGH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblDateHD, Me.Label5, Me.Label1, Me.lblTitle, Me.lblPages, Me.ReportInfo, Me.Label4, Me.lblSales, Me.Label3, Me.Label2, Me.Label9, Me.Label10, Me.Label13, Me.Label11, Me.Label12, Me.Label14, Me.lblTotalNyukinGaku, Me.Label15, Me.Label16, Me.Label17, Me.Label6})
        Me.PageHeader.Height = 0.79!
        Me.PageHeader.Name = "PageHeader"
        '
        'lblDateHD
        '
        Me.lblDateHD.Border.BottomColor = System.Drawing.Color.Black
        Me.lblDateHD.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDateHD.Border.LeftColor = System.Drawing.Color.Black
        Me.lblDateHD.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDateHD.Border.RightColor = System.Drawing.Color.Black
        Me.lblDateHD.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDateHD.Border.TopColor = System.Drawing.Color.Black
        Me.lblDateHD.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDateHD.Height = 0.19!
        Me.lblDateHD.HyperLink = Nothing
        Me.lblDateHD.Left = 0.0!
        Me.lblDateHD.Name = "lblDateHD"
        Me.lblDateHD.Style = "color: Black; ddo-char-set: 128; text-align: center; background-color: Gainsboro;" & _
            " font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: middle; "
        Me.lblDateHD.Text = "●●日付"
        Me.lblDateHD.Top = 0.6!
        Me.lblDateHD.Width = 0.7!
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
        Me.Label5.Left = 0.7!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "color: Black; ddo-char-set: 128; text-align: center; background-color: Gainsboro;" & _
            " font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: middle; "
        Me.Label5.Text = "No"
        Me.Label5.Top = 0.6!
        Me.Label5.Width = 0.75!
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
        Me.Label1.Left = 1.45!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "color: Black; ddo-char-set: 128; text-align: center; background-color: Gainsboro;" & _
            " font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: middle; "
        Me.Label1.Text = "合計金額"
        Me.Label1.Top = 0.6!
        Me.Label1.Width = 0.8!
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
        Me.Label4.Left = 2.25!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "color: Black; ddo-char-set: 128; text-align: center; background-color: Gainsboro;" & _
            " font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: middle; "
        Me.Label4.Text = "税抜額"
        Me.Label4.Top = 0.6!
        Me.Label4.Width = 0.8!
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
        Me.lblSales.Left = 3.05!
        Me.lblSales.Name = "lblSales"
        Me.lblSales.Style = "color: Black; ddo-char-set: 128; text-align: center; background-color: Gainsboro;" & _
            " font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: middle; "
        Me.lblSales.Text = "課税対象"
        Me.lblSales.Top = 0.6!
        Me.lblSales.Width = 0.8!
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
        Me.Label3.Left = 3.85!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "color: Black; ddo-char-set: 128; text-align: center; background-color: Gainsboro;" & _
            " font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: middle; "
        Me.Label3.Text = "消費税額"
        Me.Label3.Top = 0.6!
        Me.Label3.Width = 0.65!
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
        Me.Label2.Left = 4.5!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "color: Black; ddo-char-set: 128; text-align: center; background-color: Gainsboro;" & _
            " font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: middle; "
        Me.Label2.Text = "非課税対象"
        Me.Label2.Top = 0.6!
        Me.Label2.Width = 0.7!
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
        Me.Label9.Left = 5.2!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "color: Black; ddo-char-set: 128; text-align: center; background-color: Gainsboro;" & _
            " font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: middle; "
        Me.Label9.Text = "原価(課税)"
        Me.Label9.Top = 0.6!
        Me.Label9.Width = 0.7!
        '
        'Label10
        '
        Me.Label10.Border.BottomColor = System.Drawing.Color.Black
        Me.Label10.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label10.Border.LeftColor = System.Drawing.Color.Black
        Me.Label10.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label10.Border.RightColor = System.Drawing.Color.Black
        Me.Label10.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label10.Border.TopColor = System.Drawing.Color.Black
        Me.Label10.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label10.Height = 0.19!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 5.9!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "color: Black; ddo-char-set: 128; text-align: center; background-color: Gainsboro;" & _
            " font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: middle; "
        Me.Label10.Text = "粗利(課税)"
        Me.Label10.Top = 0.6!
        Me.Label10.Width = 0.7!
        '
        'Label13
        '
        Me.Label13.Border.BottomColor = System.Drawing.Color.Black
        Me.Label13.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label13.Border.LeftColor = System.Drawing.Color.Black
        Me.Label13.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label13.Border.RightColor = System.Drawing.Color.Black
        Me.Label13.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label13.Border.TopColor = System.Drawing.Color.Black
        Me.Label13.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label13.Height = 0.1875!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 5.45!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "color: Black; ddo-char-set: 0; text-align: right; font-size: 9pt; font-family: ＭＳ" & _
            " Ｐゴシック; vertical-align: middle; "
        Me.Label13.Text = "[請] 発:発生都度請求　月:月次一括請求　　[売] 空値:売上対象　×:非売上対象"
        Me.Label13.Top = 0.4!
        Me.Label13.Width = 5.0!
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
        Me.Label11.Left = 6.6!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "color: Black; ddo-char-set: 128; text-align: center; background-color: Gainsboro;" & _
            " font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: middle; "
        Me.Label11.Text = "原価(非税)"
        Me.Label11.Top = 0.6!
        Me.Label11.Width = 0.7!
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
        Me.Label12.Left = 7.3!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "color: Black; ddo-char-set: 128; text-align: center; background-color: Gainsboro;" & _
            " font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: middle; "
        Me.Label12.Text = "粗利(非税)"
        Me.Label12.Top = 0.6!
        Me.Label12.Width = 0.7!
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
        Me.Label14.Left = 8.0!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "color: Black; ddo-char-set: 128; text-align: center; background-color: Gainsboro;" & _
            " font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: middle; "
        Me.Label14.Text = "粗利合計"
        Me.Label14.Top = 0.6!
        Me.Label14.Width = 0.7!
        '
        'lblTotalNyukinGaku
        '
        Me.lblTotalNyukinGaku.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTotalNyukinGaku.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalNyukinGaku.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTotalNyukinGaku.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalNyukinGaku.Border.RightColor = System.Drawing.Color.Black
        Me.lblTotalNyukinGaku.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTotalNyukinGaku.Border.TopColor = System.Drawing.Color.Black
        Me.lblTotalNyukinGaku.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalNyukinGaku.Height = 0.19!
        Me.lblTotalNyukinGaku.HyperLink = Nothing
        Me.lblTotalNyukinGaku.Left = 8.7!
        Me.lblTotalNyukinGaku.Name = "lblTotalNyukinGaku"
        Me.lblTotalNyukinGaku.Style = "color: Black; ddo-char-set: 128; text-align: center; background-color: Gainsboro;" & _
            " font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: middle; "
        Me.lblTotalNyukinGaku.Text = "入金額計"
        Me.lblTotalNyukinGaku.Top = 0.6!
        Me.lblTotalNyukinGaku.Width = 0.7!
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
        Me.Label15.Height = 0.19!
        Me.Label15.HyperLink = Nothing
        Me.Label15.Left = 9.4!
        Me.Label15.Name = "Label15"
        Me.Label15.Style = "color: Black; ddo-char-set: 128; text-align: center; background-color: Gainsboro;" & _
            " font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: middle; "
        Me.Label15.Text = "未入金額"
        Me.Label15.Top = 0.6!
        Me.Label15.Width = 0.7!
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
        Me.Label16.Height = 0.19!
        Me.Label16.HyperLink = Nothing
        Me.Label16.Left = 10.1!
        Me.Label16.Name = "Label16"
        Me.Label16.Style = "color: Black; ddo-char-set: 128; text-align: center; background-color: Gainsboro;" & _
            " font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: middle; "
        Me.Label16.Text = "請"
        Me.Label16.Top = 0.6!
        Me.Label16.Width = 0.2!
        '
        'Label17
        '
        Me.Label17.Border.BottomColor = System.Drawing.Color.Black
        Me.Label17.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label17.Border.LeftColor = System.Drawing.Color.Black
        Me.Label17.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label17.Border.RightColor = System.Drawing.Color.Black
        Me.Label17.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label17.Border.TopColor = System.Drawing.Color.Black
        Me.Label17.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label17.Height = 0.19!
        Me.Label17.HyperLink = Nothing
        Me.Label17.Left = 10.3!
        Me.Label17.Name = "Label17"
        Me.Label17.Style = "color: Black; ddo-char-set: 128; text-align: center; background-color: Gainsboro;" & _
            " font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: middle; "
        Me.Label17.Text = "売"
        Me.Label17.Top = 0.6!
        Me.Label17.Width = 0.2!
        '
        'Label6
        '
        Me.Label6.Border.BottomColor = System.Drawing.Color.Black
        Me.Label6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label6.Border.LeftColor = System.Drawing.Color.Black
        Me.Label6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label6.Border.RightColor = System.Drawing.Color.Black
        Me.Label6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label6.Border.TopColor = System.Drawing.Color.Black
        Me.Label6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label6.Height = 0.1875!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 5.45!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "color: Black; ddo-char-set: 0; text-align: right; font-size: 9pt; font-family: ＭＳ" & _
            " Ｐゴシック; vertical-align: middle; "
        Me.Label6.Text = "入金額計と未入金額の出力対象は請求区分が発生都度請求で売上区分が売上対象だけです"
        Me.Label6.Top = 0.2!
        Me.Label6.Width = 5.0!
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.shpDetailBack1, Me.txtOrderNo, Me.lblDemo, Me.txtOutDate, Me.txtTotalGokeiGaku, Me.txtTotalZeinukiGaku, Me.txtTotalKazeiTaishoGaku, Me.txtTotalTaxGaku, Me.txtTotalHikazeiTaishoGaku, Me.txtTotalKazeiTaishoGakuGenka, Me.txtArariTax, Me.txtTotalHikazeiTaishoGakuGenka, Me.txtArariNonTax, Me.txtArariTotal, Me.txtTotalNyukinGaku, Me.txtMinyukinGaku, Me.txtSeikyuKbnNm, Me.txtUriageKbnNm, Me.txtPageGH})
        Me.Detail.Height = 0.2!
        Me.Detail.KeepTogether = True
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
        Me.shpDetailBack1.Height = 0.2!
        Me.shpDetailBack1.Left = 0.0!
        Me.shpDetailBack1.LineColor = System.Drawing.Color.Transparent
        Me.shpDetailBack1.Name = "shpDetailBack1"
        Me.shpDetailBack1.RoundingRadius = 9.999999!
        Me.shpDetailBack1.Top = 0.0!
        Me.shpDetailBack1.Width = 10.5!
        '
        'txtOrderNo
        '
        Me.txtOrderNo.Border.BottomColor = System.Drawing.Color.Black
        Me.txtOrderNo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtOrderNo.Border.LeftColor = System.Drawing.Color.Black
        Me.txtOrderNo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtOrderNo.Border.RightColor = System.Drawing.Color.Black
        Me.txtOrderNo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtOrderNo.Border.TopColor = System.Drawing.Color.Black
        Me.txtOrderNo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtOrderNo.CanGrow = False
        Me.txtOrderNo.Height = 0.2!
        Me.txtOrderNo.Left = 0.7!
        Me.txtOrderNo.Name = "txtOrderNo"
        Me.txtOrderNo.Style = "color: Black; text-align: right; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical" & _
            "-align: middle; "
        Me.txtOrderNo.Text = "123,456,789"
        Me.txtOrderNo.Top = 0.0!
        Me.txtOrderNo.Width = 0.75!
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
        Me.lblDemo.Height = 0.1!
        Me.lblDemo.HyperLink = Nothing
        Me.lblDemo.Left = 0.0!
        Me.lblDemo.Name = "lblDemo"
        Me.lblDemo.Style = "color: #FF8080; text-align: center; font-weight: normal; font-size: 9pt; font-fami" & _
            "ly: ＭＳ ゴシック; white-space: nowrap; vertical-align: middle; "
        Me.lblDemo.Text = "評価版　　　　　評価版　　　　　評価版　　　　　評価版　　　　　評価版　　　　　" & _
            "評価版　　　　　評価版　　　　　評価版　　　　　評価版　　　　　評価版"
        Me.lblDemo.Top = 0.0!
        Me.lblDemo.Width = 1.0!
        '
        'txtOutDate
        '
        Me.txtOutDate.Border.BottomColor = System.Drawing.Color.Black
        Me.txtOutDate.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtOutDate.Border.LeftColor = System.Drawing.Color.Black
        Me.txtOutDate.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtOutDate.Border.RightColor = System.Drawing.Color.Black
        Me.txtOutDate.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtOutDate.Border.TopColor = System.Drawing.Color.Black
        Me.txtOutDate.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtOutDate.CanGrow = False
        Me.txtOutDate.Height = 0.2!
        Me.txtOutDate.Left = 0.0!
        Me.txtOutDate.Name = "txtOutDate"
        Me.txtOutDate.Style = "color: Black; text-align: center; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertic" & _
            "al-align: middle; "
        Me.txtOutDate.Text = "yyyy/mm/dd"
        Me.txtOutDate.Top = 0.0!
        Me.txtOutDate.Width = 0.7!
        '
        'txtTotalGokeiGaku
        '
        Me.txtTotalGokeiGaku.Border.BottomColor = System.Drawing.Color.Black
        Me.txtTotalGokeiGaku.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalGokeiGaku.Border.LeftColor = System.Drawing.Color.Black
        Me.txtTotalGokeiGaku.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalGokeiGaku.Border.RightColor = System.Drawing.Color.Black
        Me.txtTotalGokeiGaku.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotalGokeiGaku.Border.TopColor = System.Drawing.Color.Black
        Me.txtTotalGokeiGaku.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalGokeiGaku.CanGrow = False
        Me.txtTotalGokeiGaku.Height = 0.2!
        Me.txtTotalGokeiGaku.Left = 1.45!
        Me.txtTotalGokeiGaku.Name = "txtTotalGokeiGaku"
        Me.txtTotalGokeiGaku.Style = "color: Black; text-align: right; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertica" & _
            "l-align: middle; "
        Me.txtTotalGokeiGaku.Text = "123,456,789"
        Me.txtTotalGokeiGaku.Top = 0.0!
        Me.txtTotalGokeiGaku.Width = 0.8!
        '
        'txtTotalZeinukiGaku
        '
        Me.txtTotalZeinukiGaku.Border.BottomColor = System.Drawing.Color.Black
        Me.txtTotalZeinukiGaku.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalZeinukiGaku.Border.LeftColor = System.Drawing.Color.Black
        Me.txtTotalZeinukiGaku.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalZeinukiGaku.Border.RightColor = System.Drawing.Color.Black
        Me.txtTotalZeinukiGaku.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotalZeinukiGaku.Border.TopColor = System.Drawing.Color.Black
        Me.txtTotalZeinukiGaku.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalZeinukiGaku.CanGrow = False
        Me.txtTotalZeinukiGaku.Height = 0.2!
        Me.txtTotalZeinukiGaku.Left = 2.25!
        Me.txtTotalZeinukiGaku.Name = "txtTotalZeinukiGaku"
        Me.txtTotalZeinukiGaku.Style = "color: Black; text-align: right; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertica" & _
            "l-align: middle; "
        Me.txtTotalZeinukiGaku.Text = "123,456,789"
        Me.txtTotalZeinukiGaku.Top = 0.0!
        Me.txtTotalZeinukiGaku.Width = 0.8!
        '
        'txtTotalKazeiTaishoGaku
        '
        Me.txtTotalKazeiTaishoGaku.Border.BottomColor = System.Drawing.Color.Black
        Me.txtTotalKazeiTaishoGaku.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalKazeiTaishoGaku.Border.LeftColor = System.Drawing.Color.Black
        Me.txtTotalKazeiTaishoGaku.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalKazeiTaishoGaku.Border.RightColor = System.Drawing.Color.Black
        Me.txtTotalKazeiTaishoGaku.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotalKazeiTaishoGaku.Border.TopColor = System.Drawing.Color.Black
        Me.txtTotalKazeiTaishoGaku.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalKazeiTaishoGaku.CanGrow = False
        Me.txtTotalKazeiTaishoGaku.Height = 0.2!
        Me.txtTotalKazeiTaishoGaku.Left = 3.05!
        Me.txtTotalKazeiTaishoGaku.Name = "txtTotalKazeiTaishoGaku"
        Me.txtTotalKazeiTaishoGaku.Style = "color: Black; text-align: right; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertica" & _
            "l-align: middle; "
        Me.txtTotalKazeiTaishoGaku.Text = "123,456,789"
        Me.txtTotalKazeiTaishoGaku.Top = 0.0!
        Me.txtTotalKazeiTaishoGaku.Width = 0.8!
        '
        'txtTotalTaxGaku
        '
        Me.txtTotalTaxGaku.Border.BottomColor = System.Drawing.Color.Black
        Me.txtTotalTaxGaku.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalTaxGaku.Border.LeftColor = System.Drawing.Color.Black
        Me.txtTotalTaxGaku.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalTaxGaku.Border.RightColor = System.Drawing.Color.Black
        Me.txtTotalTaxGaku.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotalTaxGaku.Border.TopColor = System.Drawing.Color.Black
        Me.txtTotalTaxGaku.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalTaxGaku.CanGrow = False
        Me.txtTotalTaxGaku.Height = 0.2!
        Me.txtTotalTaxGaku.Left = 3.85!
        Me.txtTotalTaxGaku.Name = "txtTotalTaxGaku"
        Me.txtTotalTaxGaku.Style = "color: Black; text-align: right; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertica" & _
            "l-align: middle; "
        Me.txtTotalTaxGaku.Text = "123,456,789"
        Me.txtTotalTaxGaku.Top = 0.0!
        Me.txtTotalTaxGaku.Width = 0.65!
        '
        'txtTotalHikazeiTaishoGaku
        '
        Me.txtTotalHikazeiTaishoGaku.Border.BottomColor = System.Drawing.Color.Black
        Me.txtTotalHikazeiTaishoGaku.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalHikazeiTaishoGaku.Border.LeftColor = System.Drawing.Color.Black
        Me.txtTotalHikazeiTaishoGaku.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalHikazeiTaishoGaku.Border.RightColor = System.Drawing.Color.Black
        Me.txtTotalHikazeiTaishoGaku.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotalHikazeiTaishoGaku.Border.TopColor = System.Drawing.Color.Black
        Me.txtTotalHikazeiTaishoGaku.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalHikazeiTaishoGaku.CanGrow = False
        Me.txtTotalHikazeiTaishoGaku.Height = 0.2!
        Me.txtTotalHikazeiTaishoGaku.Left = 4.5!
        Me.txtTotalHikazeiTaishoGaku.Name = "txtTotalHikazeiTaishoGaku"
        Me.txtTotalHikazeiTaishoGaku.Style = "color: Black; text-align: right; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertica" & _
            "l-align: middle; "
        Me.txtTotalHikazeiTaishoGaku.Text = "123,456,789"
        Me.txtTotalHikazeiTaishoGaku.Top = 0.0!
        Me.txtTotalHikazeiTaishoGaku.Width = 0.7!
        '
        'txtTotalKazeiTaishoGakuGenka
        '
        Me.txtTotalKazeiTaishoGakuGenka.Border.BottomColor = System.Drawing.Color.Black
        Me.txtTotalKazeiTaishoGakuGenka.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalKazeiTaishoGakuGenka.Border.LeftColor = System.Drawing.Color.Black
        Me.txtTotalKazeiTaishoGakuGenka.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalKazeiTaishoGakuGenka.Border.RightColor = System.Drawing.Color.Black
        Me.txtTotalKazeiTaishoGakuGenka.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotalKazeiTaishoGakuGenka.Border.TopColor = System.Drawing.Color.Black
        Me.txtTotalKazeiTaishoGakuGenka.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalKazeiTaishoGakuGenka.CanGrow = False
        Me.txtTotalKazeiTaishoGakuGenka.Height = 0.2!
        Me.txtTotalKazeiTaishoGakuGenka.Left = 5.2!
        Me.txtTotalKazeiTaishoGakuGenka.Name = "txtTotalKazeiTaishoGakuGenka"
        Me.txtTotalKazeiTaishoGakuGenka.Style = "color: Black; text-align: right; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertica" & _
            "l-align: middle; "
        Me.txtTotalKazeiTaishoGakuGenka.Text = "123,456,789"
        Me.txtTotalKazeiTaishoGakuGenka.Top = 0.0!
        Me.txtTotalKazeiTaishoGakuGenka.Width = 0.7!
        '
        'txtArariTax
        '
        Me.txtArariTax.Border.BottomColor = System.Drawing.Color.Black
        Me.txtArariTax.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtArariTax.Border.LeftColor = System.Drawing.Color.Black
        Me.txtArariTax.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtArariTax.Border.RightColor = System.Drawing.Color.Black
        Me.txtArariTax.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtArariTax.Border.TopColor = System.Drawing.Color.Black
        Me.txtArariTax.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtArariTax.CanGrow = False
        Me.txtArariTax.Height = 0.2!
        Me.txtArariTax.Left = 5.9!
        Me.txtArariTax.Name = "txtArariTax"
        Me.txtArariTax.Style = "color: Black; text-align: right; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertica" & _
            "l-align: middle; "
        Me.txtArariTax.Text = "123,456,789"
        Me.txtArariTax.Top = 0.0!
        Me.txtArariTax.Width = 0.7!
        '
        'txtTotalHikazeiTaishoGakuGenka
        '
        Me.txtTotalHikazeiTaishoGakuGenka.Border.BottomColor = System.Drawing.Color.Black
        Me.txtTotalHikazeiTaishoGakuGenka.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalHikazeiTaishoGakuGenka.Border.LeftColor = System.Drawing.Color.Black
        Me.txtTotalHikazeiTaishoGakuGenka.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalHikazeiTaishoGakuGenka.Border.RightColor = System.Drawing.Color.Black
        Me.txtTotalHikazeiTaishoGakuGenka.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotalHikazeiTaishoGakuGenka.Border.TopColor = System.Drawing.Color.Black
        Me.txtTotalHikazeiTaishoGakuGenka.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalHikazeiTaishoGakuGenka.CanGrow = False
        Me.txtTotalHikazeiTaishoGakuGenka.Height = 0.2!
        Me.txtTotalHikazeiTaishoGakuGenka.Left = 6.6!
        Me.txtTotalHikazeiTaishoGakuGenka.Name = "txtTotalHikazeiTaishoGakuGenka"
        Me.txtTotalHikazeiTaishoGakuGenka.Style = "color: Black; text-align: right; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertica" & _
            "l-align: middle; "
        Me.txtTotalHikazeiTaishoGakuGenka.Text = "123,456,789"
        Me.txtTotalHikazeiTaishoGakuGenka.Top = 0.0!
        Me.txtTotalHikazeiTaishoGakuGenka.Width = 0.7!
        '
        'txtArariNonTax
        '
        Me.txtArariNonTax.Border.BottomColor = System.Drawing.Color.Black
        Me.txtArariNonTax.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtArariNonTax.Border.LeftColor = System.Drawing.Color.Black
        Me.txtArariNonTax.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtArariNonTax.Border.RightColor = System.Drawing.Color.Black
        Me.txtArariNonTax.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtArariNonTax.Border.TopColor = System.Drawing.Color.Black
        Me.txtArariNonTax.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtArariNonTax.CanGrow = False
        Me.txtArariNonTax.Height = 0.2!
        Me.txtArariNonTax.Left = 7.3!
        Me.txtArariNonTax.Name = "txtArariNonTax"
        Me.txtArariNonTax.Style = "color: Black; text-align: right; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertica" & _
            "l-align: middle; "
        Me.txtArariNonTax.Text = "123,456,789"
        Me.txtArariNonTax.Top = 0.0!
        Me.txtArariNonTax.Width = 0.7!
        '
        'txtArariTotal
        '
        Me.txtArariTotal.Border.BottomColor = System.Drawing.Color.Black
        Me.txtArariTotal.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtArariTotal.Border.LeftColor = System.Drawing.Color.Black
        Me.txtArariTotal.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtArariTotal.Border.RightColor = System.Drawing.Color.Black
        Me.txtArariTotal.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtArariTotal.Border.TopColor = System.Drawing.Color.Black
        Me.txtArariTotal.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtArariTotal.CanGrow = False
        Me.txtArariTotal.Height = 0.2!
        Me.txtArariTotal.Left = 8.0!
        Me.txtArariTotal.Name = "txtArariTotal"
        Me.txtArariTotal.Style = "color: Black; text-align: right; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertica" & _
            "l-align: middle; "
        Me.txtArariTotal.Text = "123,456,789"
        Me.txtArariTotal.Top = 0.0!
        Me.txtArariTotal.Width = 0.7!
        '
        'txtTotalNyukinGaku
        '
        Me.txtTotalNyukinGaku.Border.BottomColor = System.Drawing.Color.Black
        Me.txtTotalNyukinGaku.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalNyukinGaku.Border.LeftColor = System.Drawing.Color.Black
        Me.txtTotalNyukinGaku.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalNyukinGaku.Border.RightColor = System.Drawing.Color.Black
        Me.txtTotalNyukinGaku.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotalNyukinGaku.Border.TopColor = System.Drawing.Color.Black
        Me.txtTotalNyukinGaku.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalNyukinGaku.CanGrow = False
        Me.txtTotalNyukinGaku.Height = 0.2!
        Me.txtTotalNyukinGaku.Left = 8.7!
        Me.txtTotalNyukinGaku.Name = "txtTotalNyukinGaku"
        Me.txtTotalNyukinGaku.Style = "color: Black; text-align: right; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertica" & _
            "l-align: middle; "
        Me.txtTotalNyukinGaku.Text = "123,456,789"
        Me.txtTotalNyukinGaku.Top = 0.0!
        Me.txtTotalNyukinGaku.Width = 0.7!
        '
        'txtMinyukinGaku
        '
        Me.txtMinyukinGaku.Border.BottomColor = System.Drawing.Color.Black
        Me.txtMinyukinGaku.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtMinyukinGaku.Border.LeftColor = System.Drawing.Color.Black
        Me.txtMinyukinGaku.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtMinyukinGaku.Border.RightColor = System.Drawing.Color.Black
        Me.txtMinyukinGaku.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtMinyukinGaku.Border.TopColor = System.Drawing.Color.Black
        Me.txtMinyukinGaku.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtMinyukinGaku.CanGrow = False
        Me.txtMinyukinGaku.Height = 0.2!
        Me.txtMinyukinGaku.Left = 9.4!
        Me.txtMinyukinGaku.Name = "txtMinyukinGaku"
        Me.txtMinyukinGaku.Style = "color: Black; text-align: right; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertica" & _
            "l-align: middle; "
        Me.txtMinyukinGaku.Text = "123,456,789"
        Me.txtMinyukinGaku.Top = 0.0!
        Me.txtMinyukinGaku.Width = 0.7!
        '
        'txtSeikyuKbnNm
        '
        Me.txtSeikyuKbnNm.Border.BottomColor = System.Drawing.Color.Black
        Me.txtSeikyuKbnNm.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtSeikyuKbnNm.Border.LeftColor = System.Drawing.Color.Black
        Me.txtSeikyuKbnNm.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtSeikyuKbnNm.Border.RightColor = System.Drawing.Color.Black
        Me.txtSeikyuKbnNm.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSeikyuKbnNm.Border.TopColor = System.Drawing.Color.Black
        Me.txtSeikyuKbnNm.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtSeikyuKbnNm.CanGrow = False
        Me.txtSeikyuKbnNm.Height = 0.2!
        Me.txtSeikyuKbnNm.Left = 10.1!
        Me.txtSeikyuKbnNm.Name = "txtSeikyuKbnNm"
        Me.txtSeikyuKbnNm.Style = "color: Black; text-align: center; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertic" & _
            "al-align: middle; "
        Me.txtSeikyuKbnNm.Text = "123,456,789"
        Me.txtSeikyuKbnNm.Top = 0.0!
        Me.txtSeikyuKbnNm.Width = 0.2!
        '
        'txtUriageKbnNm
        '
        Me.txtUriageKbnNm.Border.BottomColor = System.Drawing.Color.Black
        Me.txtUriageKbnNm.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtUriageKbnNm.Border.LeftColor = System.Drawing.Color.Black
        Me.txtUriageKbnNm.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtUriageKbnNm.Border.RightColor = System.Drawing.Color.Black
        Me.txtUriageKbnNm.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtUriageKbnNm.Border.TopColor = System.Drawing.Color.Black
        Me.txtUriageKbnNm.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtUriageKbnNm.CanGrow = False
        Me.txtUriageKbnNm.Height = 0.2!
        Me.txtUriageKbnNm.Left = 10.3!
        Me.txtUriageKbnNm.Name = "txtUriageKbnNm"
        Me.txtUriageKbnNm.Style = "color: Black; text-align: center; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertic" & _
            "al-align: middle; "
        Me.txtUriageKbnNm.Text = "123,456,789"
        Me.txtUriageKbnNm.Top = 0.0!
        Me.txtUriageKbnNm.Width = 0.2!
        '
        'txtPageGH
        '
        Me.txtPageGH.Border.BottomColor = System.Drawing.Color.Black
        Me.txtPageGH.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPageGH.Border.LeftColor = System.Drawing.Color.Black
        Me.txtPageGH.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPageGH.Border.RightColor = System.Drawing.Color.Black
        Me.txtPageGH.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPageGH.Border.TopColor = System.Drawing.Color.Black
        Me.txtPageGH.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPageGH.CanGrow = False
        Me.txtPageGH.Height = 0.2!
        Me.txtPageGH.Left = 5.0!
        Me.txtPageGH.Name = "txtPageGH"
        Me.txtPageGH.Style = "color: Red; text-align: right; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-a" & _
            "lign: middle; "
        Me.txtPageGH.SummaryFunc = DataDynamics.ActiveReports.SummaryFunc.Count
        Me.txtPageGH.SummaryRunning = DataDynamics.ActiveReports.SummaryRunning.All
        Me.txtPageGH.SummaryType = DataDynamics.ActiveReports.SummaryType.PageCount
        Me.txtPageGH.Text = "123,456,789"
        Me.txtPageGH.Top = 0.0!
        Me.txtPageGH.Visible = False
        Me.txtPageGH.Width = 0.7!
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0.0!
        Me.PageFooter.Name = "PageFooter"
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Height = 0.0!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0.0!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'ComRptDtOrderLine
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 10.5!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt" & _
                    "; color: Black; font-family: MS UI Gothic; ddo-char-set: 128; ", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold; ", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold; ", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold; ", "Heading3", "Normal"))
        CType(Me.lblDateHD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalNyukinGaku, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOrderNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDemo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOutDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalGokeiGaku, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalZeinukiGaku, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalKazeiTaishoGaku, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalTaxGaku, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalHikazeiTaishoGaku, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalKazeiTaishoGakuGenka, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtArariTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalHikazeiTaishoGakuGenka, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtArariNonTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtArariTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalNyukinGaku, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMinyukinGaku, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSeikyuKbnNm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUriageKbnNm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageGH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents lblDateHD As DataDynamics.ActiveReports.Label
    Private WithEvents lblSales As DataDynamics.ActiveReports.Label
    Private WithEvents Label1 As DataDynamics.ActiveReports.Label
    Private WithEvents Label2 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTitle As DataDynamics.ActiveReports.Label
    Friend WithEvents lblPages As DataDynamics.ActiveReports.Label
    Friend WithEvents ReportInfo As DataDynamics.ActiveReports.ReportInfo
    Private WithEvents Label3 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblDemo As DataDynamics.ActiveReports.Label
    Private WithEvents Label9 As DataDynamics.ActiveReports.Label
    Private WithEvents Label10 As DataDynamics.ActiveReports.Label
    Private WithEvents Label13 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtTotalGokeiGaku As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label4 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtTotalZeinukiGaku As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTotalKazeiTaishoGaku As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTotalTaxGaku As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTotalHikazeiTaishoGaku As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtOutDate As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTotalKazeiTaishoGakuGenka As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label11 As DataDynamics.ActiveReports.Label
    Private WithEvents Label12 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtArariTax As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTotalHikazeiTaishoGakuGenka As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtArariNonTax As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label14 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtArariTotal As DataDynamics.ActiveReports.TextBox
    Private WithEvents lblTotalNyukinGaku As DataDynamics.ActiveReports.Label
    Private WithEvents Label15 As DataDynamics.ActiveReports.Label
    Private WithEvents Label16 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtTotalNyukinGaku As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtMinyukinGaku As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtSeikyuKbnNm As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label17 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtUriageKbnNm As DataDynamics.ActiveReports.TextBox
    Friend WithEvents shpDetailBack1 As DataDynamics.ActiveReports.Shape
    Private WithEvents Label5 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtOrderNo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Friend WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Friend WithEvents txtPageGH As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label6 As DataDynamics.ActiveReports.Label
End Class
