<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ComRptAtesakiMfLine

    Inherits DataDynamics.ActiveReports.ActiveReport3

    'FormはDispose をオーバーライドしてコンポーネント一覧をクリーンアップします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    '注意: 以下のプロシージャは、Windows フォーム デザイナで必要です。
    '変更するには、Windows フォーム デザイナを使用してください。
    '
    'コード エディタを使って変更しないでください。
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ComRptAtesakiMfLine))
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.Category = New DataDynamics.ActiveReports.Label
        Me.lblSales = New DataDynamics.ActiveReports.Label
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.lblTitle = New DataDynamics.ActiveReports.Label
        Me.lblPages = New DataDynamics.ActiveReports.Label
        Me.ReportInfo = New DataDynamics.ActiveReports.ReportInfo
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.txtCutomerCd = New DataDynamics.ActiveReports.TextBox
        Me.txtCutomerNameAll = New DataDynamics.ActiveReports.TextBox
        Me.txtAdress = New DataDynamics.ActiveReports.TextBox
        Me.txtTEL = New DataDynamics.ActiveReports.TextBox
        Me.txtFAX = New DataDynamics.ActiveReports.TextBox
        Me.txtCityCd = New DataDynamics.ActiveReports.TextBox
        Me.txtPostNo = New DataDynamics.ActiveReports.TextBox
        Me.txtChoikiName = New DataDynamics.ActiveReports.TextBox
        Me.txtBanchi = New DataDynamics.ActiveReports.TextBox
        Me.txtBuillName = New DataDynamics.ActiveReports.TextBox
        Me.txtRoomNo = New DataDynamics.ActiveReports.TextBox
        Me.TextBox4 = New DataDynamics.ActiveReports.TextBox
        Me.txtCutomerName = New DataDynamics.ActiveReports.TextBox
        Me.txtCustomerStaffName = New DataDynamics.ActiveReports.TextBox
        Me.txtCustomerGroupName = New DataDynamics.ActiveReports.TextBox
        Me.lblDemo = New DataDynamics.ActiveReports.Label
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
        CType(Me.Category, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCutomerCd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCutomerNameAll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAdress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTEL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFAX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCityCd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPostNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtChoikiName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBanchi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBuillName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRoomNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCutomerName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustomerStaffName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustomerGroupName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDemo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'ＰａｇｅＨｅａｄｅｒ
        '
        Me.PageHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Category, Me.lblSales, Me.Label1, Me.lblTitle, Me.lblPages, Me.ReportInfo, Me.Label3, Me.Label2})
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
        Me.Category.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; f" & _
            "ont-size: 9.75pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Category.Text = "CODE"
        Me.Category.Top = 0.6!
        Me.Category.Width = 0.6!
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
        Me.lblSales.Left = 0.6!
        Me.lblSales.Name = "lblSales"
        Me.lblSales.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; f" & _
            "ont-size: 9.75pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.lblSales.Text = "顧客名"
        Me.lblSales.Top = 0.6!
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
        Me.Label1.Left = 4.6!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; f" & _
            "ont-size: 9.75pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label1.Text = "所在地"
        Me.Label1.Top = 0.6!
        Me.Label1.Width = 4.2!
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
        Me.Label3.Left = 8.8!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; f" & _
            "ont-size: 9.75pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label3.Text = "TEL"
        Me.Label3.Top = 0.6!
        Me.Label3.Width = 0.9!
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
        Me.Label2.Left = 9.7!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; f" & _
            "ont-size: 9.75pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label2.Text = "携帯TEL"
        Me.Label2.Top = 0.6!
        Me.Label2.Width = 0.9!
        '
        'Ｄｅｔａｉｌ
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtCutomerCd, Me.txtCutomerNameAll, Me.txtAdress, Me.txtTEL, Me.txtFAX, Me.txtCityCd, Me.txtPostNo, Me.txtChoikiName, Me.txtBanchi, Me.txtBuillName, Me.txtRoomNo, Me.TextBox4, Me.txtCutomerName, Me.txtCustomerStaffName, Me.txtCustomerGroupName, Me.lblDemo})
        Me.Detail.Height = 0.2!
        Me.Detail.Name = "Detail"
        '
        'txtCutomerCd
        '
        Me.txtCutomerCd.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCutomerCd.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCutomerCd.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCutomerCd.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCutomerCd.Border.RightColor = System.Drawing.Color.Black
        Me.txtCutomerCd.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerCd.Border.TopColor = System.Drawing.Color.Black
        Me.txtCutomerCd.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCutomerCd.DataField = "DTL_CD"
        Me.txtCutomerCd.Height = 0.2!
        Me.txtCutomerCd.Left = 0.0!
        Me.txtCutomerCd.Name = "txtCutomerCd"
        Me.txtCutomerCd.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ Ｐ明朝; vertical-align: middl" & _
            "e; "
        Me.txtCutomerCd.Text = "SEIKYUSAKI_CD"
        Me.txtCutomerCd.Top = 0.0!
        Me.txtCutomerCd.Width = 0.6!
        '
        'txtCutomerNameAll
        '
        Me.txtCutomerNameAll.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCutomerNameAll.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCutomerNameAll.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCutomerNameAll.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCutomerNameAll.Border.RightColor = System.Drawing.Color.Black
        Me.txtCutomerNameAll.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerNameAll.Border.TopColor = System.Drawing.Color.Black
        Me.txtCutomerNameAll.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCutomerNameAll.Height = 0.2!
        Me.txtCutomerNameAll.Left = 0.6!
        Me.txtCutomerNameAll.Name = "txtCutomerNameAll"
        Me.txtCutomerNameAll.Style = "font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtCutomerNameAll.Text = "txtDANTAI_NM"
        Me.txtCutomerNameAll.Top = 0.0!
        Me.txtCutomerNameAll.Width = 4.0!
        '
        'txtAdress
        '
        Me.txtAdress.Border.BottomColor = System.Drawing.Color.Black
        Me.txtAdress.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAdress.Border.LeftColor = System.Drawing.Color.Black
        Me.txtAdress.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAdress.Border.RightColor = System.Drawing.Color.Black
        Me.txtAdress.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAdress.Border.TopColor = System.Drawing.Color.Black
        Me.txtAdress.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAdress.Height = 0.2!
        Me.txtAdress.Left = 4.6!
        Me.txtAdress.Name = "txtAdress"
        Me.txtAdress.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle" & _
            "; "
        Me.txtAdress.Text = "txtAdress"
        Me.txtAdress.Top = 0.0!
        Me.txtAdress.Width = 4.2!
        '
        'txtTEL
        '
        Me.txtTEL.Border.BottomColor = System.Drawing.Color.Black
        Me.txtTEL.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTEL.Border.LeftColor = System.Drawing.Color.Black
        Me.txtTEL.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTEL.Border.RightColor = System.Drawing.Color.Black
        Me.txtTEL.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTEL.Border.TopColor = System.Drawing.Color.Black
        Me.txtTEL.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTEL.Height = 0.2!
        Me.txtTEL.Left = 8.8!
        Me.txtTEL.Name = "txtTEL"
        Me.txtTEL.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle" & _
            "; "
        Me.txtTEL.Text = "txtTEL"
        Me.txtTEL.Top = 0.0!
        Me.txtTEL.Width = 0.9!
        '
        'txtFAX
        '
        Me.txtFAX.Border.BottomColor = System.Drawing.Color.Black
        Me.txtFAX.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtFAX.Border.LeftColor = System.Drawing.Color.Black
        Me.txtFAX.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtFAX.Border.RightColor = System.Drawing.Color.Black
        Me.txtFAX.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtFAX.Border.TopColor = System.Drawing.Color.Black
        Me.txtFAX.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtFAX.Height = 0.2!
        Me.txtFAX.Left = 9.7!
        Me.txtFAX.Name = "txtFAX"
        Me.txtFAX.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle" & _
            "; "
        Me.txtFAX.Text = "123-456-7890"
        Me.txtFAX.Top = 0.0!
        Me.txtFAX.Width = 0.9!
        '
        'txtCityCd
        '
        Me.txtCityCd.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCityCd.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCityCd.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCityCd.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCityCd.Border.RightColor = System.Drawing.Color.Black
        Me.txtCityCd.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCityCd.Border.TopColor = System.Drawing.Color.Black
        Me.txtCityCd.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCityCd.CanGrow = False
        Me.txtCityCd.Height = 0.2!
        Me.txtCityCd.Left = 0.875!
        Me.txtCityCd.Name = "txtCityCd"
        Me.txtCityCd.Style = "font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtCityCd.Text = "txtCityCd"
        Me.txtCityCd.Top = 0.0!
        Me.txtCityCd.Visible = False
        Me.txtCityCd.Width = 0.2!
        '
        'txtPostNo
        '
        Me.txtPostNo.Border.BottomColor = System.Drawing.Color.Black
        Me.txtPostNo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPostNo.Border.LeftColor = System.Drawing.Color.Black
        Me.txtPostNo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPostNo.Border.RightColor = System.Drawing.Color.Black
        Me.txtPostNo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPostNo.Border.TopColor = System.Drawing.Color.Black
        Me.txtPostNo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPostNo.CanGrow = False
        Me.txtPostNo.Height = 0.2!
        Me.txtPostNo.Left = 1.0625!
        Me.txtPostNo.Name = "txtPostNo"
        Me.txtPostNo.Style = "font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtPostNo.Text = "txtPostNo"
        Me.txtPostNo.Top = 0.0!
        Me.txtPostNo.Visible = False
        Me.txtPostNo.Width = 0.2!
        '
        'txtChoikiName
        '
        Me.txtChoikiName.Border.BottomColor = System.Drawing.Color.Black
        Me.txtChoikiName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtChoikiName.Border.LeftColor = System.Drawing.Color.Black
        Me.txtChoikiName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtChoikiName.Border.RightColor = System.Drawing.Color.Black
        Me.txtChoikiName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtChoikiName.Border.TopColor = System.Drawing.Color.Black
        Me.txtChoikiName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtChoikiName.CanGrow = False
        Me.txtChoikiName.Height = 0.2!
        Me.txtChoikiName.Left = 1.25!
        Me.txtChoikiName.Name = "txtChoikiName"
        Me.txtChoikiName.Style = "font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtChoikiName.Text = "txtChoikiName"
        Me.txtChoikiName.Top = 0.0!
        Me.txtChoikiName.Visible = False
        Me.txtChoikiName.Width = 0.2!
        '
        'txtBanchi
        '
        Me.txtBanchi.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBanchi.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBanchi.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBanchi.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBanchi.Border.RightColor = System.Drawing.Color.Black
        Me.txtBanchi.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBanchi.Border.TopColor = System.Drawing.Color.Black
        Me.txtBanchi.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBanchi.CanGrow = False
        Me.txtBanchi.Height = 0.2!
        Me.txtBanchi.Left = 1.4375!
        Me.txtBanchi.Name = "txtBanchi"
        Me.txtBanchi.Style = "font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtBanchi.Text = "Banchi"
        Me.txtBanchi.Top = 0.0!
        Me.txtBanchi.Visible = False
        Me.txtBanchi.Width = 0.2!
        '
        'txtBuillName
        '
        Me.txtBuillName.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBuillName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBuillName.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBuillName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBuillName.Border.RightColor = System.Drawing.Color.Black
        Me.txtBuillName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBuillName.Border.TopColor = System.Drawing.Color.Black
        Me.txtBuillName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBuillName.CanGrow = False
        Me.txtBuillName.Height = 0.2!
        Me.txtBuillName.Left = 1.625!
        Me.txtBuillName.Name = "txtBuillName"
        Me.txtBuillName.Style = "font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtBuillName.Text = "BuillName"
        Me.txtBuillName.Top = 0.0!
        Me.txtBuillName.Visible = False
        Me.txtBuillName.Width = 0.2!
        '
        'txtRoomNo
        '
        Me.txtRoomNo.Border.BottomColor = System.Drawing.Color.Black
        Me.txtRoomNo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtRoomNo.Border.LeftColor = System.Drawing.Color.Black
        Me.txtRoomNo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtRoomNo.Border.RightColor = System.Drawing.Color.Black
        Me.txtRoomNo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtRoomNo.Border.TopColor = System.Drawing.Color.Black
        Me.txtRoomNo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtRoomNo.CanGrow = False
        Me.txtRoomNo.Height = 0.2!
        Me.txtRoomNo.Left = 1.8125!
        Me.txtRoomNo.Name = "txtRoomNo"
        Me.txtRoomNo.Style = "font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtRoomNo.Text = "RoomNo"
        Me.txtRoomNo.Top = 0.0!
        Me.txtRoomNo.Visible = False
        Me.txtRoomNo.Width = 0.2!
        '
        'TextBox4
        '
        Me.TextBox4.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox4.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox4.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox4.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox4.CanGrow = False
        Me.TextBox4.Height = 0.2!
        Me.TextBox4.Left = 2.0!
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Style = "font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.TextBox4.Text = "txtDANTAI_NM"
        Me.TextBox4.Top = 0.0!
        Me.TextBox4.Visible = False
        Me.TextBox4.Width = 0.2!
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
        Me.txtCutomerName.Height = 0.2!
        Me.txtCutomerName.Left = 2.1875!
        Me.txtCutomerName.Name = "txtCutomerName"
        Me.txtCutomerName.Style = "font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtCutomerName.Text = "txtCutomerName"
        Me.txtCutomerName.Top = 0.0!
        Me.txtCutomerName.Visible = False
        Me.txtCutomerName.Width = 0.2!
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
        Me.txtCustomerStaffName.Height = 0.2!
        Me.txtCustomerStaffName.Left = 2.375!
        Me.txtCustomerStaffName.Name = "txtCustomerStaffName"
        Me.txtCustomerStaffName.Style = "font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtCustomerStaffName.Text = "CustomerStaffName"
        Me.txtCustomerStaffName.Top = 0.0!
        Me.txtCustomerStaffName.Visible = False
        Me.txtCustomerStaffName.Width = 0.2!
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
        Me.txtCustomerGroupName.Height = 0.2!
        Me.txtCustomerGroupName.Left = 2.625!
        Me.txtCustomerGroupName.Name = "txtCustomerGroupName"
        Me.txtCustomerGroupName.Style = "font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtCustomerGroupName.Text = "CustomerGroupName"
        Me.txtCustomerGroupName.Top = 0.0!
        Me.txtCustomerGroupName.Visible = False
        Me.txtCustomerGroupName.Width = 0.2!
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
        Me.lblDemo.Left = 1.0!
        Me.lblDemo.Name = "lblDemo"
        Me.lblDemo.Style = "color: Red; text-align: center; font-weight: bold; font-size: 9pt; font-family: ＭＳ" & _
            " ゴシック; white-space: nowrap; vertical-align: middle; "
        Me.lblDemo.Text = "評　価　版　　評　価　版　　評　価　版評　価　版　　評　価　版　　評　価　版評　価　" & _
            "版　　評　価　版　　評　価　版"
        Me.lblDemo.Top = 0.0!
        Me.lblDemo.Width = 9.0!
        '
        'ＰａｇｅＦｏｏｔｅｒ
        '
        Me.PageFooter.Height = 0.0!
        Me.PageFooter.Name = "PageFooter"
        '
        'ComRptAtesakiMfLine
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 10.6!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-siz" & _
                    "e: 10pt; color: Black; font-family: MS UI Gothic; ddo-char-set: 128; ", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold; ", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold; ", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold; ", "Heading3", "Normal"))
        CType(Me.Category, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCutomerCd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCutomerNameAll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAdress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTEL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFAX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCityCd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPostNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChoikiName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBanchi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBuillName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRoomNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCutomerName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustomerStaffName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustomerGroupName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDemo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private WithEvents Category As DataDynamics.ActiveReports.Label
    Private WithEvents lblSales As DataDynamics.ActiveReports.Label
    Private WithEvents Label1 As DataDynamics.ActiveReports.Label
    Private WithEvents Label2 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTitle As DataDynamics.ActiveReports.Label
    Friend WithEvents lblPages As DataDynamics.ActiveReports.Label
    Friend WithEvents ReportInfo As DataDynamics.ActiveReports.ReportInfo
    Friend WithEvents txtCutomerCd As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCutomerNameAll As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtAdress As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtFAX As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label3 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtTEL As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCityCd As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPostNo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtChoikiName As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtBanchi As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtBuillName As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtRoomNo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox4 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCutomerName As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCustomerStaffName As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCustomerGroupName As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblDemo As DataDynamics.ActiveReports.Label
End Class
