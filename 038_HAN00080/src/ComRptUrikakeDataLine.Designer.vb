<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ComRptUrikakeDataLine
    Inherits DataDynamics.ActiveReports.ActiveReport3

    'Form はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'メモ: 次のプロシージャは DataDynamics ActiveReports デザイナーで必要です。
    '変更するには DataDynamics ActiveReports デザイナーを使用してください。
    'コード エディタを使って変更しないでください。
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ComRptUrikakeDataLine))
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.Category = New DataDynamics.ActiveReports.Label
        Me.lblTitle = New DataDynamics.ActiveReports.Label
        Me.lblPages = New DataDynamics.ActiveReports.Label
        Me.ReportInfo = New DataDynamics.ActiveReports.ReportInfo
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.lblSales = New DataDynamics.ActiveReports.Label
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.lblSelectString = New DataDynamics.ActiveReports.Label
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.lblCustomerCd = New DataDynamics.ActiveReports.Label
        Me.lblCustomerName = New DataDynamics.ActiveReports.Label
        Me.lblKonkaiBillDay = New DataDynamics.ActiveReports.Label
        Me.lblKonkaiSeikyuKin = New DataDynamics.ActiveReports.Label
        Me.lblGenzaiNyukinGaku = New DataDynamics.ActiveReports.Label
        Me.lblGenzaiZanGaku = New DataDynamics.ActiveReports.Label
        Me.txtCustomerCd = New DataDynamics.ActiveReports.TextBox
        Me.txtCutomerName = New DataDynamics.ActiveReports.TextBox
        Me.txtCustomerStaffName = New DataDynamics.ActiveReports.TextBox
        Me.txtCustomerGroupName = New DataDynamics.ActiveReports.TextBox
        Me.txtKonkaiSeikyuKin = New DataDynamics.ActiveReports.TextBox
        Me.txtGenzaiNyukinGaku = New DataDynamics.ActiveReports.TextBox
        Me.txtKonkaiBillDay = New DataDynamics.ActiveReports.TextBox
        Me.txtGenzaiZanGaku = New DataDynamics.ActiveReports.TextBox
        Me.lblDemo = New DataDynamics.ActiveReports.Label
        Me.txtPageID = New DataDynamics.ActiveReports.TextBox
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
        CType(Me.Category, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSelectString, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCustomerCd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCustomerName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKonkaiBillDay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKonkaiSeikyuKin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGenzaiNyukinGaku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGenzaiZanGaku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustomerCd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCutomerName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustomerStaffName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustomerGroupName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKonkaiSeikyuKin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGenzaiNyukinGaku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKonkaiBillDay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGenzaiZanGaku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDemo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Category, Me.lblTitle, Me.lblPages, Me.ReportInfo, Me.Label1, Me.Label4, Me.lblSales, Me.Label3, Me.Label2, Me.lblSelectString})
        Me.PageHeader.Height = 0.79!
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
        Me.lblTitle.Text = "売掛データ一覧"
        Me.lblTitle.Top = 0.2!
        Me.lblTitle.Width = 1.4!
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
        Me.lblPages.Style = "text-decoration: underline; text-align: left; font-size: 9pt; font-family: ＭＳ Ｐ明朝" & _
            "; "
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
        Me.ReportInfo.Height = 0.2!
        Me.ReportInfo.Left = 6.2!
        Me.ReportInfo.Name = "ReportInfo"
        Me.ReportInfo.Style = "text-decoration: underline; text-align: right; font-size: 9pt; font-family: ＭＳ Ｐ明朝" & _
            "; vertical-align: top; "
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
            "nt-size: 9.75pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label1.Text = "顧　　　　　客　　　　　名"
        Me.Label1.Top = 0.6!
        Me.Label1.Width = 3.5!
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
        Me.Label4.Left = 4.1!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; fo" & _
            "nt-size: 9.75pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label4.Text = "請求日"
        Me.Label4.Top = 0.6!
        Me.Label4.Width = 0.65!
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
        Me.lblSales.Left = 4.75!
        Me.lblSales.Name = "lblSales"
        Me.lblSales.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; fo" & _
            "nt-size: 9.75pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.lblSales.Text = "請求額"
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
        Me.Label3.Left = 5.55!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; fo" & _
            "nt-size: 9.75pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label3.Text = "入金額"
        Me.Label3.Top = 0.6!
        Me.Label3.Width = 0.8!
        '
        'Label2
        '
        Me.Label2.Border.BottomColor = System.Drawing.Color.Black
        Me.Label2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label2.Border.LeftColor = System.Drawing.Color.Black
        Me.Label2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label2.Border.RightColor = System.Drawing.Color.Black
        Me.Label2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label2.Border.TopColor = System.Drawing.Color.Black
        Me.Label2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label2.Height = 0.19!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 6.35!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; fo" & _
            "nt-size: 9.75pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label2.Text = "残　高"
        Me.Label2.Top = 0.6!
        Me.Label2.Width = 0.85!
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
        Me.lblSelectString.Height = 0.4!
        Me.lblSelectString.HyperLink = Nothing
        Me.lblSelectString.Left = 1.5!
        Me.lblSelectString.Name = "lblSelectString"
        Me.lblSelectString.Style = "text-decoration: none; text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; "
        Me.lblSelectString.Text = resources.GetString("lblSelectString.Text")
        Me.lblSelectString.Top = 0.2!
        Me.lblSelectString.Width = 5.7!
        '
        'Detail
        '
        Me.Detail.CanGrow = False
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblCustomerCd, Me.lblCustomerName, Me.lblKonkaiBillDay, Me.lblKonkaiSeikyuKin, Me.lblGenzaiNyukinGaku, Me.lblGenzaiZanGaku, Me.txtCustomerCd, Me.txtCutomerName, Me.txtCustomerStaffName, Me.txtCustomerGroupName, Me.txtKonkaiSeikyuKin, Me.txtGenzaiNyukinGaku, Me.txtKonkaiBillDay, Me.txtGenzaiZanGaku, Me.lblDemo, Me.txtPageID})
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
        Me.lblCustomerCd.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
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
        Me.lblCustomerName.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.lblCustomerName.Text = "山田　太郎　商事歌舞し行き会社"
        Me.lblCustomerName.Top = 0.0!
        Me.lblCustomerName.Width = 3.5!
        '
        'lblKonkaiBillDay
        '
        Me.lblKonkaiBillDay.Border.BottomColor = System.Drawing.Color.Black
        Me.lblKonkaiBillDay.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblKonkaiBillDay.Border.LeftColor = System.Drawing.Color.Black
        Me.lblKonkaiBillDay.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblKonkaiBillDay.Border.RightColor = System.Drawing.Color.Black
        Me.lblKonkaiBillDay.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKonkaiBillDay.Border.TopColor = System.Drawing.Color.Black
        Me.lblKonkaiBillDay.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblKonkaiBillDay.Height = 0.2!
        Me.lblKonkaiBillDay.HyperLink = Nothing
        Me.lblKonkaiBillDay.Left = 4.1!
        Me.lblKonkaiBillDay.MultiLine = False
        Me.lblKonkaiBillDay.Name = "lblKonkaiBillDay"
        Me.lblKonkaiBillDay.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.lblKonkaiBillDay.Text = "yy/mm/dd"
        Me.lblKonkaiBillDay.Top = 0.0!
        Me.lblKonkaiBillDay.Width = 0.65!
        '
        'lblKonkaiSeikyuKin
        '
        Me.lblKonkaiSeikyuKin.Border.BottomColor = System.Drawing.Color.Black
        Me.lblKonkaiSeikyuKin.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblKonkaiSeikyuKin.Border.LeftColor = System.Drawing.Color.Black
        Me.lblKonkaiSeikyuKin.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblKonkaiSeikyuKin.Border.RightColor = System.Drawing.Color.Black
        Me.lblKonkaiSeikyuKin.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKonkaiSeikyuKin.Border.TopColor = System.Drawing.Color.Black
        Me.lblKonkaiSeikyuKin.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblKonkaiSeikyuKin.Height = 0.2!
        Me.lblKonkaiSeikyuKin.HyperLink = Nothing
        Me.lblKonkaiSeikyuKin.Left = 4.75!
        Me.lblKonkaiSeikyuKin.MultiLine = False
        Me.lblKonkaiSeikyuKin.Name = "lblKonkaiSeikyuKin"
        Me.lblKonkaiSeikyuKin.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.lblKonkaiSeikyuKin.Text = "123,456,789"
        Me.lblKonkaiSeikyuKin.Top = 0.0!
        Me.lblKonkaiSeikyuKin.Width = 0.8!
        '
        'lblGenzaiNyukinGaku
        '
        Me.lblGenzaiNyukinGaku.Border.BottomColor = System.Drawing.Color.Black
        Me.lblGenzaiNyukinGaku.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblGenzaiNyukinGaku.Border.LeftColor = System.Drawing.Color.Black
        Me.lblGenzaiNyukinGaku.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblGenzaiNyukinGaku.Border.RightColor = System.Drawing.Color.Black
        Me.lblGenzaiNyukinGaku.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblGenzaiNyukinGaku.Border.TopColor = System.Drawing.Color.Black
        Me.lblGenzaiNyukinGaku.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblGenzaiNyukinGaku.Height = 0.2!
        Me.lblGenzaiNyukinGaku.HyperLink = Nothing
        Me.lblGenzaiNyukinGaku.Left = 5.55!
        Me.lblGenzaiNyukinGaku.MultiLine = False
        Me.lblGenzaiNyukinGaku.Name = "lblGenzaiNyukinGaku"
        Me.lblGenzaiNyukinGaku.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.lblGenzaiNyukinGaku.Text = "123,456,789"
        Me.lblGenzaiNyukinGaku.Top = 0.0!
        Me.lblGenzaiNyukinGaku.Width = 0.8!
        '
        'lblGenzaiZanGaku
        '
        Me.lblGenzaiZanGaku.Border.BottomColor = System.Drawing.Color.Black
        Me.lblGenzaiZanGaku.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblGenzaiZanGaku.Border.LeftColor = System.Drawing.Color.Black
        Me.lblGenzaiZanGaku.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblGenzaiZanGaku.Border.RightColor = System.Drawing.Color.Black
        Me.lblGenzaiZanGaku.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblGenzaiZanGaku.Border.TopColor = System.Drawing.Color.Black
        Me.lblGenzaiZanGaku.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblGenzaiZanGaku.Height = 0.2!
        Me.lblGenzaiZanGaku.HyperLink = Nothing
        Me.lblGenzaiZanGaku.Left = 6.35!
        Me.lblGenzaiZanGaku.MultiLine = False
        Me.lblGenzaiZanGaku.Name = "lblGenzaiZanGaku"
        Me.lblGenzaiZanGaku.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.lblGenzaiZanGaku.Text = "123,456,789"
        Me.lblGenzaiZanGaku.Top = 0.0!
        Me.lblGenzaiZanGaku.Width = 0.85!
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
        Me.txtCustomerCd.Left = 2.9!
        Me.txtCustomerCd.MultiLine = False
        Me.txtCustomerCd.Name = "txtCustomerCd"
        Me.txtCustomerCd.Style = "color: Red; text-align: center; font-weight: bold; font-size: 8pt; font-family: ＭＳ Ｐ" & _
            "明朝; vertical-align: middle; "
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
        Me.txtCutomerName.Left = 2.0!
        Me.txtCutomerName.MultiLine = False
        Me.txtCutomerName.Name = "txtCutomerName"
        Me.txtCutomerName.Style = "color: Red; text-align: center; font-weight: bold; font-size: 8pt; font-family: ＭＳ Ｐ" & _
            "明朝; vertical-align: middle; "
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
        Me.txtCustomerStaffName.Left = 2.6!
        Me.txtCustomerStaffName.MultiLine = False
        Me.txtCustomerStaffName.Name = "txtCustomerStaffName"
        Me.txtCustomerStaffName.Style = "color: Red; text-align: center; font-weight: bold; font-size: 8pt; font-family: ＭＳ Ｐ" & _
            "明朝; vertical-align: middle; "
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
        'txtKonkaiSeikyuKin
        '
        Me.txtKonkaiSeikyuKin.Border.BottomColor = System.Drawing.Color.Black
        Me.txtKonkaiSeikyuKin.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKonkaiSeikyuKin.Border.LeftColor = System.Drawing.Color.Black
        Me.txtKonkaiSeikyuKin.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKonkaiSeikyuKin.Border.RightColor = System.Drawing.Color.Black
        Me.txtKonkaiSeikyuKin.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKonkaiSeikyuKin.Border.TopColor = System.Drawing.Color.Black
        Me.txtKonkaiSeikyuKin.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKonkaiSeikyuKin.CanGrow = False
        Me.txtKonkaiSeikyuKin.Height = 0.15!
        Me.txtKonkaiSeikyuKin.Left = 3.2!
        Me.txtKonkaiSeikyuKin.MultiLine = False
        Me.txtKonkaiSeikyuKin.Name = "txtKonkaiSeikyuKin"
        Me.txtKonkaiSeikyuKin.Style = "color: Red; text-align: center; font-weight: bold; font-size: 8pt; font-family: ＭＳ Ｐ" & _
            "明朝; vertical-align: middle; "
        Me.txtKonkaiSeikyuKin.Text = "RoomNo"
        Me.txtKonkaiSeikyuKin.Top = 0.0!
        Me.txtKonkaiSeikyuKin.Visible = False
        Me.txtKonkaiSeikyuKin.Width = 0.15!
        '
        'txtGenzaiNyukinGaku
        '
        Me.txtGenzaiNyukinGaku.Border.BottomColor = System.Drawing.Color.Black
        Me.txtGenzaiNyukinGaku.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGenzaiNyukinGaku.Border.LeftColor = System.Drawing.Color.Black
        Me.txtGenzaiNyukinGaku.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGenzaiNyukinGaku.Border.RightColor = System.Drawing.Color.Black
        Me.txtGenzaiNyukinGaku.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGenzaiNyukinGaku.Border.TopColor = System.Drawing.Color.Black
        Me.txtGenzaiNyukinGaku.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGenzaiNyukinGaku.CanGrow = False
        Me.txtGenzaiNyukinGaku.Height = 0.15!
        Me.txtGenzaiNyukinGaku.Left = 3.5!
        Me.txtGenzaiNyukinGaku.MultiLine = False
        Me.txtGenzaiNyukinGaku.Name = "txtGenzaiNyukinGaku"
        Me.txtGenzaiNyukinGaku.Style = "color: Red; text-align: center; font-weight: bold; font-size: 8pt; font-family: ＭＳ Ｐ" & _
            "明朝; vertical-align: middle; "
        Me.txtGenzaiNyukinGaku.Text = "RoomNo"
        Me.txtGenzaiNyukinGaku.Top = 0.0!
        Me.txtGenzaiNyukinGaku.Visible = False
        Me.txtGenzaiNyukinGaku.Width = 0.15!
        '
        'txtKonkaiBillDay
        '
        Me.txtKonkaiBillDay.Border.BottomColor = System.Drawing.Color.Black
        Me.txtKonkaiBillDay.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKonkaiBillDay.Border.LeftColor = System.Drawing.Color.Black
        Me.txtKonkaiBillDay.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKonkaiBillDay.Border.RightColor = System.Drawing.Color.Black
        Me.txtKonkaiBillDay.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKonkaiBillDay.Border.TopColor = System.Drawing.Color.Black
        Me.txtKonkaiBillDay.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKonkaiBillDay.CanGrow = False
        Me.txtKonkaiBillDay.Height = 0.15!
        Me.txtKonkaiBillDay.Left = 4.125!
        Me.txtKonkaiBillDay.MultiLine = False
        Me.txtKonkaiBillDay.Name = "txtKonkaiBillDay"
        Me.txtKonkaiBillDay.Style = "color: Red; text-align: center; font-weight: bold; font-size: 8pt; font-family: ＭＳ Ｐ" & _
            "明朝; vertical-align: middle; "
        Me.txtKonkaiBillDay.Text = "RoomNo"
        Me.txtKonkaiBillDay.Top = 0.0!
        Me.txtKonkaiBillDay.Visible = False
        Me.txtKonkaiBillDay.Width = 0.15!
        '
        'txtGenzaiZanGaku
        '
        Me.txtGenzaiZanGaku.Border.BottomColor = System.Drawing.Color.Black
        Me.txtGenzaiZanGaku.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGenzaiZanGaku.Border.LeftColor = System.Drawing.Color.Black
        Me.txtGenzaiZanGaku.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGenzaiZanGaku.Border.RightColor = System.Drawing.Color.Black
        Me.txtGenzaiZanGaku.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGenzaiZanGaku.Border.TopColor = System.Drawing.Color.Black
        Me.txtGenzaiZanGaku.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGenzaiZanGaku.CanGrow = False
        Me.txtGenzaiZanGaku.Height = 0.15!
        Me.txtGenzaiZanGaku.Left = 3.8125!
        Me.txtGenzaiZanGaku.MultiLine = False
        Me.txtGenzaiZanGaku.Name = "txtGenzaiZanGaku"
        Me.txtGenzaiZanGaku.Style = "color: Red; text-align: center; font-weight: bold; font-size: 8pt; font-family: ＭＳ Ｐ" & _
            "明朝; vertical-align: middle; "
        Me.txtGenzaiZanGaku.Text = "RoomNo"
        Me.txtGenzaiZanGaku.Top = 0.0!
        Me.txtGenzaiZanGaku.Visible = False
        Me.txtGenzaiZanGaku.Width = 0.15!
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
        Me.txtPageID.Left = 4.5!
        Me.txtPageID.MultiLine = False
        Me.txtPageID.Name = "txtPageID"
        Me.txtPageID.Style = "color: Red; text-align: center; font-weight: bold; font-size: 8pt; font-family: ＭＳ Ｐ" & _
            "明朝; vertical-align: middle; "
        Me.txtPageID.Text = "RoomNo"
        Me.txtPageID.Top = 0.0!
        Me.txtPageID.Visible = False
        Me.txtPageID.Width = 0.15!
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0.0!
        Me.PageFooter.Name = "PageFooter"
        '
        'ComRptUrikakeDataLine
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.21!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Bl" & _
                    "ack; font-family: MS UI Gothic; ddo-char-set: 128; ", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold; ", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold; ", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold; ", "Heading3", "Normal"))
        CType(Me.Category, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSelectString, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCustomerCd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCustomerName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblKonkaiBillDay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblKonkaiSeikyuKin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGenzaiNyukinGaku, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGenzaiZanGaku, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustomerCd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCutomerName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustomerStaffName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustomerGroupName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKonkaiSeikyuKin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGenzaiNyukinGaku, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKonkaiBillDay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGenzaiZanGaku, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDemo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageID, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents lblKonkaiSeikyuKin As DataDynamics.ActiveReports.Label
    Friend WithEvents lblGenzaiNyukinGaku As DataDynamics.ActiveReports.Label
    Friend WithEvents lblGenzaiZanGaku As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKonkaiBillDay As DataDynamics.ActiveReports.Label
    Friend WithEvents lblCustomerName As DataDynamics.ActiveReports.Label
    Friend WithEvents txtKonkaiSeikyuKin As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtGenzaiNyukinGaku As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtKonkaiBillDay As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtGenzaiZanGaku As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label4 As DataDynamics.ActiveReports.Label
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Friend WithEvents lblSelectString As DataDynamics.ActiveReports.Label
    Friend WithEvents txtPageID As DataDynamics.ActiveReports.TextBox
End Class
