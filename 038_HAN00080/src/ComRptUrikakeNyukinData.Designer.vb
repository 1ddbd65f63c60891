<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ComRptUrikakeNyukinData
    Inherits DataDynamics.ActiveReports.ActiveReport3


    'リポートは、コンポーネント デザイナのクラス宣言を上書きします。
    'コードは、コンポーネント デザイナを使って変更します。
    'コード エディタを使って変更しないでください。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter

    'メモ : 以下のプロシージャは、コンポーネント デザイナが必要とするものです。
    'コンポーネント デザイナを使って変更できます。
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ComRptUrikakeNyukinData))
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.Label6 = New DataDynamics.ActiveReports.Label
        Me.Category = New DataDynamics.ActiveReports.Label
        Me.lblTitle = New DataDynamics.ActiveReports.Label
        Me.lblPages = New DataDynamics.ActiveReports.Label
        Me.ReportInfo = New DataDynamics.ActiveReports.ReportInfo
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.lblSelectString = New DataDynamics.ActiveReports.Label
        Me.Label9 = New DataDynamics.ActiveReports.Label
        Me.lblSales = New DataDynamics.ActiveReports.Label
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.Label5 = New DataDynamics.ActiveReports.Label
        Me.Label7 = New DataDynamics.ActiveReports.Label
        Me.Label10 = New DataDynamics.ActiveReports.Label
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.lblCustomerCd = New DataDynamics.ActiveReports.Label
        Me.lblCustomerName = New DataDynamics.ActiveReports.Label
        Me.llNyukinDay = New DataDynamics.ActiveReports.Label
        Me.txtCustomerCd = New DataDynamics.ActiveReports.TextBox
        Me.txtCutomerName = New DataDynamics.ActiveReports.TextBox
        Me.txtCustomerStaffName = New DataDynamics.ActiveReports.TextBox
        Me.txtCustomerGroupName = New DataDynamics.ActiveReports.TextBox
        Me.txtNyukinDay = New DataDynamics.ActiveReports.TextBox
        Me.txtBlcNo = New DataDynamics.ActiveReports.TextBox
        Me.lblNyukinGaku = New DataDynamics.ActiveReports.Label
        Me.txtNyukinGaku = New DataDynamics.ActiveReports.TextBox
        Me.lblYobiTxt2Kbn = New DataDynamics.ActiveReports.Label
        Me.lblJishaFutanKin = New DataDynamics.ActiveReports.Label
        Me.txtPageID = New DataDynamics.ActiveReports.TextBox
        Me.lblJishaFutanKbn = New DataDynamics.ActiveReports.Label
        Me.lblTotalKin = New DataDynamics.ActiveReports.Label
        Me.lblKasanFlg = New DataDynamics.ActiveReports.Label
        Me.lblDemo = New DataDynamics.ActiveReports.Label
        Me.txtYobiTxt2Kbn = New DataDynamics.ActiveReports.TextBox
        Me.txtJishaFutanKin = New DataDynamics.ActiveReports.TextBox
        Me.txtJishaFutanKbn = New DataDynamics.ActiveReports.TextBox
        Me.txtTotalKin = New DataDynamics.ActiveReports.TextBox
        Me.txtKasanFlg = New DataDynamics.ActiveReports.TextBox
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Category, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSelectString, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCustomerCd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCustomerName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.llNyukinDay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustomerCd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCutomerName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustomerStaffName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustomerGroupName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNyukinDay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBlcNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNyukinGaku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNyukinGaku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblYobiTxt2Kbn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblJishaFutanKin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblJishaFutanKbn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalKin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKasanFlg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDemo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYobiTxt2Kbn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtJishaFutanKin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtJishaFutanKbn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalKin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKasanFlg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label6, Me.Category, Me.lblTitle, Me.lblPages, Me.ReportInfo, Me.Label1, Me.Label4, Me.lblSelectString, Me.Label9, Me.lblSales, Me.Label3, Me.Label2, Me.Label5, Me.Label7, Me.Label10})
        Me.PageHeader.Height = 0.79!
        Me.PageHeader.Name = "PageHeader"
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
        Me.Label6.Height = 0.16!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 0.0!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "text-align: right; font-weight: normal; font-size: 9pt; font-family: ＭＳ Ｐゴシック" & _
            "; vertical-align: middle; "
        Me.Label6.Text = "※[加]：*=加算済　空値=未加算"
        Me.Label6.Top = 0.43!
        Me.Label6.Width = 1.8!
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
            "nt-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Category.Text = "顧客CD"
        Me.Category.Top = 0.6!
        Me.Category.Width = 0.6!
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
        Me.lblTitle.Left = 0.0!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-weight: bold; font-size: 14pt; font-family: ＭＳ Ｐ明朝; "
        Me.lblTitle.Text = "売掛入金データ一覧"
        Me.lblTitle.Top = 0.18!
        Me.lblTitle.Width = 2.0!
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
        Me.lblPages.Height = 0.15!
        Me.lblPages.HyperLink = Nothing
        Me.lblPages.Left = 0.0!
        Me.lblPages.MultiLine = False
        Me.lblPages.Name = "lblPages"
        Me.lblPages.Style = "text-decoration: underline; text-align: left; font-size: 9pt; font-family: ＭＳ Ｐ明" & _
            "朝; "
        Me.lblPages.Text = "Label3"
        Me.lblPages.Top = 0.0!
        Me.lblPages.Width = 6.2!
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
        Me.ReportInfo.Height = 0.15!
        Me.ReportInfo.Left = 6.2!
        Me.ReportInfo.Name = "ReportInfo"
        Me.ReportInfo.Style = "text-decoration: underline; text-align: right; font-size: 9pt; font-family: ＭＳ Ｐ" & _
            "明朝; vertical-align: top; "
        Me.ReportInfo.Top = 0.0!
        Me.ReportInfo.Width = 1.0!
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
        Me.Label1.Left = 0.6!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; fo" & _
            "nt-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label1.Text = "顧　　　　　客　　　　　名"
        Me.Label1.Top = 0.6!
        Me.Label1.Width = 2.3!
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
        Me.Label4.Left = 2.9!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; fo" & _
            "nt-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label4.Text = "入金日"
        Me.Label4.Top = 0.6!
        Me.Label4.Width = 0.6!
        '
        'lblSelectString
        '
        Me.lblSelectString.Border.BottomColor = System.Drawing.Color.Black
        Me.lblSelectString.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSelectString.Border.LeftColor = System.Drawing.Color.Black
        Me.lblSelectString.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSelectString.Border.RightColor = System.Drawing.Color.Black
        Me.lblSelectString.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSelectString.Border.TopColor = System.Drawing.Color.Black
        Me.lblSelectString.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSelectString.Height = 0.45!
        Me.lblSelectString.HyperLink = Nothing
        Me.lblSelectString.Left = 1.9!
        Me.lblSelectString.Name = "lblSelectString"
        Me.lblSelectString.Style = "text-decoration: none; text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; "
        Me.lblSelectString.Text = resources.GetString("lblSelectString.Text")
        Me.lblSelectString.Top = 0.15!
        Me.lblSelectString.Width = 5.3!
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
        Me.Label9.Left = 3.5!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; fo" & _
            "nt-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label9.Text = "枝"
        Me.Label9.Top = 0.6!
        Me.Label9.Width = 0.15!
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
        Me.lblSales.Left = 3.65!
        Me.lblSales.Name = "lblSales"
        Me.lblSales.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; fo" & _
            "nt-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.lblSales.Text = "入金額"
        Me.lblSales.Top = 0.6!
        Me.lblSales.Width = 0.7!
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
        Me.Label3.Left = 4.35!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; fo" & _
            "nt-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label3.Text = "入金区分"
        Me.Label3.Top = 0.6!
        Me.Label3.Width = 0.55!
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
        Me.Label2.Left = 4.9!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; fo" & _
            "nt-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label2.Text = "調整額"
        Me.Label2.Top = 0.6!
        Me.Label2.Width = 0.7!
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
        Me.Label5.Left = 5.6!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; fo" & _
            "nt-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label5.Text = "調整事由"
        Me.Label5.Top = 0.6!
        Me.Label5.Width = 0.75!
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
        Me.Label7.Left = 6.35!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; fo" & _
            "nt-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label7.Text = "合計額"
        Me.Label7.Top = 0.6!
        Me.Label7.Width = 0.7!
        '
        'Label10
        '
        Me.Label10.Border.BottomColor = System.Drawing.Color.Black
        Me.Label10.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label10.Border.LeftColor = System.Drawing.Color.Black
        Me.Label10.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label10.Border.RightColor = System.Drawing.Color.Black
        Me.Label10.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label10.Border.TopColor = System.Drawing.Color.Black
        Me.Label10.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label10.Height = 0.19!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 7.05!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; fo" & _
            "nt-size: 8.5pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label10.Text = "加"
        Me.Label10.Top = 0.6!
        Me.Label10.Width = 0.15!
        '
        'Detail
        '
        Me.Detail.CanGrow = False
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblCustomerCd, Me.lblCustomerName, Me.llNyukinDay, Me.txtCustomerCd, Me.txtCutomerName, Me.txtCustomerStaffName, Me.txtCustomerGroupName, Me.txtNyukinDay, Me.txtBlcNo, Me.lblNyukinGaku, Me.txtNyukinGaku, Me.lblYobiTxt2Kbn, Me.lblJishaFutanKin, Me.txtPageID, Me.lblJishaFutanKbn, Me.lblTotalKin, Me.lblKasanFlg, Me.lblDemo, Me.txtYobiTxt2Kbn, Me.txtJishaFutanKin, Me.txtJishaFutanKbn, Me.txtTotalKin, Me.txtKasanFlg})
        Me.Detail.Height = 0.2!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'lblCustomerCd
        '
        Me.lblCustomerCd.Border.BottomColor = System.Drawing.Color.Black
        Me.lblCustomerCd.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCustomerCd.Border.LeftColor = System.Drawing.Color.Black
        Me.lblCustomerCd.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCustomerCd.Border.RightColor = System.Drawing.Color.Black
        Me.lblCustomerCd.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCustomerCd.Border.TopColor = System.Drawing.Color.Black
        Me.lblCustomerCd.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCustomerCd.Height = 0.2!
        Me.lblCustomerCd.HyperLink = Nothing
        Me.lblCustomerCd.Left = 0.0!
        Me.lblCustomerCd.MultiLine = False
        Me.lblCustomerCd.Name = "lblCustomerCd"
        Me.lblCustomerCd.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: mi" & _
            "ddle; "
        Me.lblCustomerCd.Text = "1234567890"
        Me.lblCustomerCd.Top = 0.0!
        Me.lblCustomerCd.Width = 0.6!
        '
        'lblCustomerName
        '
        Me.lblCustomerName.Border.BottomColor = System.Drawing.Color.Black
        Me.lblCustomerName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCustomerName.Border.LeftColor = System.Drawing.Color.Black
        Me.lblCustomerName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCustomerName.Border.RightColor = System.Drawing.Color.Black
        Me.lblCustomerName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCustomerName.Border.TopColor = System.Drawing.Color.Black
        Me.lblCustomerName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCustomerName.Height = 0.2!
        Me.lblCustomerName.HyperLink = Nothing
        Me.lblCustomerName.Left = 0.6!
        Me.lblCustomerName.MultiLine = False
        Me.lblCustomerName.Name = "lblCustomerName"
        Me.lblCustomerName.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle" & _
            "; "
        Me.lblCustomerName.Text = "山田　太郎　商事歌舞し行き会社"
        Me.lblCustomerName.Top = 0.0!
        Me.lblCustomerName.Width = 2.3!
        '
        'llNyukinDay
        '
        Me.llNyukinDay.Border.BottomColor = System.Drawing.Color.Black
        Me.llNyukinDay.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.llNyukinDay.Border.LeftColor = System.Drawing.Color.Black
        Me.llNyukinDay.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.llNyukinDay.Border.RightColor = System.Drawing.Color.Black
        Me.llNyukinDay.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.llNyukinDay.Border.TopColor = System.Drawing.Color.Black
        Me.llNyukinDay.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.llNyukinDay.Height = 0.2!
        Me.llNyukinDay.HyperLink = Nothing
        Me.llNyukinDay.Left = 2.9!
        Me.llNyukinDay.MultiLine = False
        Me.llNyukinDay.Name = "llNyukinDay"
        Me.llNyukinDay.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: mi" & _
            "ddle; "
        Me.llNyukinDay.Text = "yy/mm/dd"
        Me.llNyukinDay.Top = 0.0!
        Me.llNyukinDay.Width = 0.6!
        '
        'txtCustomerCd
        '
        Me.txtCustomerCd.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCustomerCd.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCd.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCustomerCd.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCd.Border.RightColor = System.Drawing.Color.Black
        Me.txtCustomerCd.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCd.Border.TopColor = System.Drawing.Color.Black
        Me.txtCustomerCd.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCd.CanGrow = False
        Me.txtCustomerCd.Height = 0.15!
        Me.txtCustomerCd.Left = 1.9375!
        Me.txtCustomerCd.MultiLine = False
        Me.txtCustomerCd.Name = "txtCustomerCd"
        Me.txtCustomerCd.Style = "color: Red; text-align: center; font-weight: bold; font-size: 8pt; font-family: ＭＳ" & _
            " Ｐ明朝; vertical-align: middle; "
        Me.txtCustomerCd.Text = "RoomNo"
        Me.txtCustomerCd.Top = 0.0!
        Me.txtCustomerCd.Visible = False
        Me.txtCustomerCd.Width = 0.15!
        '
        'txtCutomerName
        '
        Me.txtCutomerName.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCutomerName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerName.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCutomerName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerName.Border.RightColor = System.Drawing.Color.Black
        Me.txtCutomerName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerName.Border.TopColor = System.Drawing.Color.Black
        Me.txtCutomerName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerName.CanGrow = False
        Me.txtCutomerName.Height = 0.15!
        Me.txtCutomerName.Left = 2.125!
        Me.txtCutomerName.MultiLine = False
        Me.txtCutomerName.Name = "txtCutomerName"
        Me.txtCutomerName.Style = "color: Red; text-align: center; font-weight: bold; font-size: 8pt; font-family: ＭＳ" & _
            " Ｐ明朝; vertical-align: middle; "
        Me.txtCutomerName.Text = "txtCutomerName"
        Me.txtCutomerName.Top = 0.0!
        Me.txtCutomerName.Visible = False
        Me.txtCutomerName.Width = 0.15!
        '
        'txtCustomerStaffName
        '
        Me.txtCustomerStaffName.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCustomerStaffName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerStaffName.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCustomerStaffName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerStaffName.Border.RightColor = System.Drawing.Color.Black
        Me.txtCustomerStaffName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerStaffName.Border.TopColor = System.Drawing.Color.Black
        Me.txtCustomerStaffName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerStaffName.CanGrow = False
        Me.txtCustomerStaffName.Height = 0.15!
        Me.txtCustomerStaffName.Left = 2.5!
        Me.txtCustomerStaffName.MultiLine = False
        Me.txtCustomerStaffName.Name = "txtCustomerStaffName"
        Me.txtCustomerStaffName.Style = "color: Red; text-align: center; font-weight: bold; font-size: 8pt; font-family: ＭＳ" & _
            " Ｐ明朝; vertical-align: middle; "
        Me.txtCustomerStaffName.Text = "CustomerStaffName"
        Me.txtCustomerStaffName.Top = 0.0!
        Me.txtCustomerStaffName.Visible = False
        Me.txtCustomerStaffName.Width = 0.15!
        '
        'txtCustomerGroupName
        '
        Me.txtCustomerGroupName.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCustomerGroupName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerGroupName.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCustomerGroupName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerGroupName.Border.RightColor = System.Drawing.Color.Black
        Me.txtCustomerGroupName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerGroupName.Border.TopColor = System.Drawing.Color.Black
        Me.txtCustomerGroupName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerGroupName.CanGrow = False
        Me.txtCustomerGroupName.Height = 0.15!
        Me.txtCustomerGroupName.Left = 2.3!
        Me.txtCustomerGroupName.MultiLine = False
        Me.txtCustomerGroupName.Name = "txtCustomerGroupName"
        Me.txtCustomerGroupName.Style = "color: Maroon; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtCustomerGroupName.Text = "CustomerGroupName"
        Me.txtCustomerGroupName.Top = 0.0!
        Me.txtCustomerGroupName.Visible = False
        Me.txtCustomerGroupName.Width = 0.15!
        '
        'txtNyukinDay
        '
        Me.txtNyukinDay.Border.BottomColor = System.Drawing.Color.Black
        Me.txtNyukinDay.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNyukinDay.Border.LeftColor = System.Drawing.Color.Black
        Me.txtNyukinDay.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNyukinDay.Border.RightColor = System.Drawing.Color.Black
        Me.txtNyukinDay.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNyukinDay.Border.TopColor = System.Drawing.Color.Black
        Me.txtNyukinDay.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNyukinDay.CanGrow = False
        Me.txtNyukinDay.Height = 0.15!
        Me.txtNyukinDay.Left = 3.1875!
        Me.txtNyukinDay.MultiLine = False
        Me.txtNyukinDay.Name = "txtNyukinDay"
        Me.txtNyukinDay.Style = "color: Red; text-align: center; font-weight: bold; font-size: 8pt; font-family: ＭＳ" & _
            " Ｐ明朝; vertical-align: middle; "
        Me.txtNyukinDay.Text = "RoomNo"
        Me.txtNyukinDay.Top = 0.0!
        Me.txtNyukinDay.Visible = False
        Me.txtNyukinDay.Width = 0.15!
        '
        'txtBlcNo
        '
        Me.txtBlcNo.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBlcNo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtBlcNo.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBlcNo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtBlcNo.Border.RightColor = System.Drawing.Color.Black
        Me.txtBlcNo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBlcNo.Border.TopColor = System.Drawing.Color.Black
        Me.txtBlcNo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtBlcNo.CanGrow = False
        Me.txtBlcNo.Height = 0.2!
        Me.txtBlcNo.Left = 3.5!
        Me.txtBlcNo.Name = "txtBlcNo"
        Me.txtBlcNo.OutputFormat = resources.GetString("txtBlcNo.OutputFormat")
        Me.txtBlcNo.Style = "text-align: center; font-size: 8pt; font-family: ＭＳ Ｐゴシック; vertical-align: mi" & _
            "ddle; "
        Me.txtBlcNo.Text = "12"
        Me.txtBlcNo.Top = 0.0!
        Me.txtBlcNo.Width = 0.15!
        '
        'lblNyukinGaku
        '
        Me.lblNyukinGaku.Border.BottomColor = System.Drawing.Color.Black
        Me.lblNyukinGaku.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblNyukinGaku.Border.LeftColor = System.Drawing.Color.Black
        Me.lblNyukinGaku.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblNyukinGaku.Border.RightColor = System.Drawing.Color.Black
        Me.lblNyukinGaku.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNyukinGaku.Border.TopColor = System.Drawing.Color.Black
        Me.lblNyukinGaku.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblNyukinGaku.Height = 0.2!
        Me.lblNyukinGaku.HyperLink = Nothing
        Me.lblNyukinGaku.Left = 3.65!
        Me.lblNyukinGaku.MultiLine = False
        Me.lblNyukinGaku.Name = "lblNyukinGaku"
        Me.lblNyukinGaku.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: mi" & _
            "ddle; "
        Me.lblNyukinGaku.Text = "123,456,789"
        Me.lblNyukinGaku.Top = 0.0!
        Me.lblNyukinGaku.Width = 0.7!
        '
        'txtNyukinGaku
        '
        Me.txtNyukinGaku.Border.BottomColor = System.Drawing.Color.Black
        Me.txtNyukinGaku.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNyukinGaku.Border.LeftColor = System.Drawing.Color.Black
        Me.txtNyukinGaku.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNyukinGaku.Border.RightColor = System.Drawing.Color.Black
        Me.txtNyukinGaku.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNyukinGaku.Border.TopColor = System.Drawing.Color.Black
        Me.txtNyukinGaku.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNyukinGaku.CanGrow = False
        Me.txtNyukinGaku.Height = 0.15!
        Me.txtNyukinGaku.Left = 4.125!
        Me.txtNyukinGaku.MultiLine = False
        Me.txtNyukinGaku.Name = "txtNyukinGaku"
        Me.txtNyukinGaku.Style = "color: Red; text-align: center; font-weight: bold; font-size: 8pt; font-family: ＭＳ" & _
            " Ｐ明朝; vertical-align: middle; "
        Me.txtNyukinGaku.Text = "RoomNo"
        Me.txtNyukinGaku.Top = 0.0!
        Me.txtNyukinGaku.Visible = False
        Me.txtNyukinGaku.Width = 0.15!
        '
        'lblYobiTxt2Kbn
        '
        Me.lblYobiTxt2Kbn.Border.BottomColor = System.Drawing.Color.Black
        Me.lblYobiTxt2Kbn.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblYobiTxt2Kbn.Border.LeftColor = System.Drawing.Color.Black
        Me.lblYobiTxt2Kbn.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblYobiTxt2Kbn.Border.RightColor = System.Drawing.Color.Black
        Me.lblYobiTxt2Kbn.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblYobiTxt2Kbn.Border.TopColor = System.Drawing.Color.Black
        Me.lblYobiTxt2Kbn.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblYobiTxt2Kbn.Height = 0.2!
        Me.lblYobiTxt2Kbn.HyperLink = Nothing
        Me.lblYobiTxt2Kbn.Left = 4.35!
        Me.lblYobiTxt2Kbn.MultiLine = False
        Me.lblYobiTxt2Kbn.Name = "lblYobiTxt2Kbn"
        Me.lblYobiTxt2Kbn.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middl" & _
            "e; "
        Me.lblYobiTxt2Kbn.Text = "クレジット"
        Me.lblYobiTxt2Kbn.Top = 0.0!
        Me.lblYobiTxt2Kbn.Width = 0.55!
        '
        'lblJishaFutanKin
        '
        Me.lblJishaFutanKin.Border.BottomColor = System.Drawing.Color.Black
        Me.lblJishaFutanKin.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblJishaFutanKin.Border.LeftColor = System.Drawing.Color.Black
        Me.lblJishaFutanKin.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblJishaFutanKin.Border.RightColor = System.Drawing.Color.Black
        Me.lblJishaFutanKin.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJishaFutanKin.Border.TopColor = System.Drawing.Color.Black
        Me.lblJishaFutanKin.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblJishaFutanKin.Height = 0.2!
        Me.lblJishaFutanKin.HyperLink = Nothing
        Me.lblJishaFutanKin.Left = 4.9!
        Me.lblJishaFutanKin.MultiLine = False
        Me.lblJishaFutanKin.Name = "lblJishaFutanKin"
        Me.lblJishaFutanKin.Style = "text-align: right; font-weight: bold; font-size: 9pt; font-family: ＭＳ Ｐゴシック;" & _
            " vertical-align: middle; "
        Me.lblJishaFutanKin.Text = "123,456,789"
        Me.lblJishaFutanKin.Top = 0.0!
        Me.lblJishaFutanKin.Width = 0.7!
        '
        'txtPageID
        '
        Me.txtPageID.Border.BottomColor = System.Drawing.Color.Black
        Me.txtPageID.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPageID.Border.LeftColor = System.Drawing.Color.Black
        Me.txtPageID.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPageID.Border.RightColor = System.Drawing.Color.Black
        Me.txtPageID.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPageID.Border.TopColor = System.Drawing.Color.Black
        Me.txtPageID.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPageID.CanGrow = False
        Me.txtPageID.Height = 0.15!
        Me.txtPageID.Left = 0.375!
        Me.txtPageID.MultiLine = False
        Me.txtPageID.Name = "txtPageID"
        Me.txtPageID.Style = "color: Red; text-align: center; font-weight: bold; font-size: 8pt; font-family: ＭＳ" & _
            " Ｐ明朝; vertical-align: middle; "
        Me.txtPageID.Text = "RoomNo"
        Me.txtPageID.Top = 0.0!
        Me.txtPageID.Visible = False
        Me.txtPageID.Width = 0.15!
        '
        'lblJishaFutanKbn
        '
        Me.lblJishaFutanKbn.Border.BottomColor = System.Drawing.Color.Black
        Me.lblJishaFutanKbn.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblJishaFutanKbn.Border.LeftColor = System.Drawing.Color.Black
        Me.lblJishaFutanKbn.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblJishaFutanKbn.Border.RightColor = System.Drawing.Color.Black
        Me.lblJishaFutanKbn.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJishaFutanKbn.Border.TopColor = System.Drawing.Color.Black
        Me.lblJishaFutanKbn.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblJishaFutanKbn.Height = 0.2!
        Me.lblJishaFutanKbn.HyperLink = Nothing
        Me.lblJishaFutanKbn.Left = 5.6!
        Me.lblJishaFutanKbn.MultiLine = False
        Me.lblJishaFutanKbn.Name = "lblJishaFutanKbn"
        Me.lblJishaFutanKbn.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middl" & _
            "e; "
        Me.lblJishaFutanKbn.Text = "損金(その他)"
        Me.lblJishaFutanKbn.Top = 0.0!
        Me.lblJishaFutanKbn.Width = 0.75!
        '
        'lblTotalKin
        '
        Me.lblTotalKin.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTotalKin.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalKin.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTotalKin.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalKin.Border.RightColor = System.Drawing.Color.Black
        Me.lblTotalKin.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTotalKin.Border.TopColor = System.Drawing.Color.Black
        Me.lblTotalKin.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalKin.Height = 0.2!
        Me.lblTotalKin.HyperLink = Nothing
        Me.lblTotalKin.Left = 6.35!
        Me.lblTotalKin.MultiLine = False
        Me.lblTotalKin.Name = "lblTotalKin"
        Me.lblTotalKin.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: mi" & _
            "ddle; "
        Me.lblTotalKin.Text = "123,456,789"
        Me.lblTotalKin.Top = 0.0!
        Me.lblTotalKin.Width = 0.7!
        '
        'lblKasanFlg
        '
        Me.lblKasanFlg.Border.BottomColor = System.Drawing.Color.Black
        Me.lblKasanFlg.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblKasanFlg.Border.LeftColor = System.Drawing.Color.Black
        Me.lblKasanFlg.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblKasanFlg.Border.RightColor = System.Drawing.Color.Black
        Me.lblKasanFlg.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblKasanFlg.Border.TopColor = System.Drawing.Color.Black
        Me.lblKasanFlg.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblKasanFlg.Height = 0.2!
        Me.lblKasanFlg.HyperLink = Nothing
        Me.lblKasanFlg.Left = 7.05!
        Me.lblKasanFlg.MultiLine = False
        Me.lblKasanFlg.Name = "lblKasanFlg"
        Me.lblKasanFlg.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: mi" & _
            "ddle; "
        Me.lblKasanFlg.Text = "*"
        Me.lblKasanFlg.Top = 0.0!
        Me.lblKasanFlg.Width = 0.15!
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
        Me.lblDemo.Height = 0.18!
        Me.lblDemo.HyperLink = Nothing
        Me.lblDemo.Left = 0.0!
        Me.lblDemo.Name = "lblDemo"
        Me.lblDemo.Style = "color: Silver; text-align: center; font-weight: bold; font-size: 9pt; font-family:" & _
            " ＭＳ ゴシック; white-space: nowrap; vertical-align: middle; "
        Me.lblDemo.Text = "評価版　　　評価版　　　評価版　　　評価版　　　評価版　　　評価版　　　評価版　　　評価版　　　評価版"
        Me.lblDemo.Top = 0.0!
        Me.lblDemo.Width = 7.2!
        '
        'txtYobiTxt2Kbn
        '
        Me.txtYobiTxt2Kbn.Border.BottomColor = System.Drawing.Color.Black
        Me.txtYobiTxt2Kbn.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiTxt2Kbn.Border.LeftColor = System.Drawing.Color.Black
        Me.txtYobiTxt2Kbn.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiTxt2Kbn.Border.RightColor = System.Drawing.Color.Black
        Me.txtYobiTxt2Kbn.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiTxt2Kbn.Border.TopColor = System.Drawing.Color.Black
        Me.txtYobiTxt2Kbn.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiTxt2Kbn.CanGrow = False
        Me.txtYobiTxt2Kbn.Height = 0.15!
        Me.txtYobiTxt2Kbn.Left = 4.6875!
        Me.txtYobiTxt2Kbn.MultiLine = False
        Me.txtYobiTxt2Kbn.Name = "txtYobiTxt2Kbn"
        Me.txtYobiTxt2Kbn.Style = "color: Red; text-align: center; font-weight: bold; font-size: 8pt; font-family: ＭＳ" & _
            " Ｐ明朝; vertical-align: middle; "
        Me.txtYobiTxt2Kbn.Text = "RoomNo"
        Me.txtYobiTxt2Kbn.Top = 0.0!
        Me.txtYobiTxt2Kbn.Visible = False
        Me.txtYobiTxt2Kbn.Width = 0.15!
        '
        'txtJishaFutanKin
        '
        Me.txtJishaFutanKin.Border.BottomColor = System.Drawing.Color.Black
        Me.txtJishaFutanKin.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtJishaFutanKin.Border.LeftColor = System.Drawing.Color.Black
        Me.txtJishaFutanKin.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtJishaFutanKin.Border.RightColor = System.Drawing.Color.Black
        Me.txtJishaFutanKin.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtJishaFutanKin.Border.TopColor = System.Drawing.Color.Black
        Me.txtJishaFutanKin.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtJishaFutanKin.CanGrow = False
        Me.txtJishaFutanKin.Height = 0.15!
        Me.txtJishaFutanKin.Left = 5.5!
        Me.txtJishaFutanKin.MultiLine = False
        Me.txtJishaFutanKin.Name = "txtJishaFutanKin"
        Me.txtJishaFutanKin.Style = "color: Red; text-align: center; font-weight: bold; font-size: 8pt; font-family: ＭＳ" & _
            " Ｐ明朝; vertical-align: middle; "
        Me.txtJishaFutanKin.Text = "RoomNo"
        Me.txtJishaFutanKin.Top = 0.0!
        Me.txtJishaFutanKin.Visible = False
        Me.txtJishaFutanKin.Width = 0.15!
        '
        'txtJishaFutanKbn
        '
        Me.txtJishaFutanKbn.Border.BottomColor = System.Drawing.Color.Black
        Me.txtJishaFutanKbn.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtJishaFutanKbn.Border.LeftColor = System.Drawing.Color.Black
        Me.txtJishaFutanKbn.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtJishaFutanKbn.Border.RightColor = System.Drawing.Color.Black
        Me.txtJishaFutanKbn.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtJishaFutanKbn.Border.TopColor = System.Drawing.Color.Black
        Me.txtJishaFutanKbn.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtJishaFutanKbn.CanGrow = False
        Me.txtJishaFutanKbn.Height = 0.15!
        Me.txtJishaFutanKbn.Left = 5.9375!
        Me.txtJishaFutanKbn.MultiLine = False
        Me.txtJishaFutanKbn.Name = "txtJishaFutanKbn"
        Me.txtJishaFutanKbn.Style = "color: Red; text-align: center; font-weight: bold; font-size: 8pt; font-family: ＭＳ" & _
            " Ｐ明朝; vertical-align: middle; "
        Me.txtJishaFutanKbn.Text = "RoomNo"
        Me.txtJishaFutanKbn.Top = 0.0!
        Me.txtJishaFutanKbn.Visible = False
        Me.txtJishaFutanKbn.Width = 0.15!
        '
        'txtTotalKin
        '
        Me.txtTotalKin.Border.BottomColor = System.Drawing.Color.Black
        Me.txtTotalKin.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotalKin.Border.LeftColor = System.Drawing.Color.Black
        Me.txtTotalKin.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotalKin.Border.RightColor = System.Drawing.Color.Black
        Me.txtTotalKin.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotalKin.Border.TopColor = System.Drawing.Color.Black
        Me.txtTotalKin.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotalKin.CanGrow = False
        Me.txtTotalKin.Height = 0.15!
        Me.txtTotalKin.Left = 6.8125!
        Me.txtTotalKin.MultiLine = False
        Me.txtTotalKin.Name = "txtTotalKin"
        Me.txtTotalKin.Style = "color: Red; text-align: center; font-weight: bold; font-size: 8pt; font-family: ＭＳ" & _
            " Ｐ明朝; vertical-align: middle; "
        Me.txtTotalKin.Text = "RoomNo"
        Me.txtTotalKin.Top = 0.0!
        Me.txtTotalKin.Visible = False
        Me.txtTotalKin.Width = 0.15!
        '
        'txtKasanFlg
        '
        Me.txtKasanFlg.Border.BottomColor = System.Drawing.Color.Black
        Me.txtKasanFlg.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKasanFlg.Border.LeftColor = System.Drawing.Color.Black
        Me.txtKasanFlg.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKasanFlg.Border.RightColor = System.Drawing.Color.Black
        Me.txtKasanFlg.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKasanFlg.Border.TopColor = System.Drawing.Color.Black
        Me.txtKasanFlg.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKasanFlg.CanGrow = False
        Me.txtKasanFlg.Height = 0.15!
        Me.txtKasanFlg.Left = 7.0!
        Me.txtKasanFlg.MultiLine = False
        Me.txtKasanFlg.Name = "txtKasanFlg"
        Me.txtKasanFlg.Style = "color: Red; text-align: center; font-weight: bold; font-size: 8pt; font-family: ＭＳ" & _
            " Ｐ明朝; vertical-align: middle; "
        Me.txtKasanFlg.Text = "RoomNo"
        Me.txtKasanFlg.Top = 0.0!
        Me.txtKasanFlg.Visible = False
        Me.txtKasanFlg.Width = 0.15!
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0.0!
        Me.PageFooter.Name = "PageFooter"
        '
        'ComRptUrikakeNyukinData
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.21!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color:" & _
                    " Black; font-family: MS UI Gothic; ddo-char-set: 128; ", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold; ", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold; ", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold; ", "Heading3", "Normal"))
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Category, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSelectString, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCustomerCd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCustomerName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.llNyukinDay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustomerCd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCutomerName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustomerStaffName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustomerGroupName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNyukinDay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBlcNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNyukinGaku, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNyukinGaku, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblYobiTxt2Kbn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblJishaFutanKin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblJishaFutanKbn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalKin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblKasanFlg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDemo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYobiTxt2Kbn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJishaFutanKin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJishaFutanKbn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalKin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKasanFlg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private WithEvents Category As DataDynamics.ActiveReports.Label
    Private WithEvents lblSales As DataDynamics.ActiveReports.Label
    Private WithEvents Label1 As DataDynamics.ActiveReports.Label
    Private WithEvents Label2 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTitle As DataDynamics.ActiveReports.Label
    Friend WithEvents lblPages As DataDynamics.ActiveReports.Label
    Friend WithEvents ReportInfo As DataDynamics.ActiveReports.ReportInfo
    Private WithEvents Label3 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtCustomerCd As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCutomerName As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCustomerStaffName As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCustomerGroupName As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblDemo As DataDynamics.ActiveReports.Label
    Friend WithEvents lblCustomerCd As DataDynamics.ActiveReports.Label
    Friend WithEvents lblNyukinGaku As DataDynamics.ActiveReports.Label
    Friend WithEvents lblYobiTxt2Kbn As DataDynamics.ActiveReports.Label
    Friend WithEvents lblJishaFutanKin As DataDynamics.ActiveReports.Label
    Friend WithEvents llNyukinDay As DataDynamics.ActiveReports.Label
    Friend WithEvents lblCustomerName As DataDynamics.ActiveReports.Label
    Friend WithEvents txtNyukinGaku As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtJishaFutanKbn As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtNyukinDay As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTotalKin As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label4 As DataDynamics.ActiveReports.Label
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Friend WithEvents lblSelectString As DataDynamics.ActiveReports.Label
    Friend WithEvents txtPageID As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label5 As DataDynamics.ActiveReports.Label
    Private WithEvents Label7 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblJishaFutanKbn As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTotalKin As DataDynamics.ActiveReports.Label
    Friend WithEvents txtBlcNo As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label9 As DataDynamics.ActiveReports.Label
    Private WithEvents Label10 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtYobiTxt2Kbn As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblKasanFlg As DataDynamics.ActiveReports.Label
    Friend WithEvents txtJishaFutanKin As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtKasanFlg As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label6 As DataDynamics.ActiveReports.Label
End Class
