''' <summary>
''' ComRptDtZaikoLine2 の概要の説明です。
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class ComRptDtZaikoLine2
    Inherits DataDynamics.ActiveReports.ActiveReport3

    'レポート デザイナをサポートするために必要です。
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    ''' <summary>
    ''' Detail runs once per row returned by the reader, and its Format event adds that row to the
    ''' totals and sets the stripe colour.
    ''' </summary>
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
    Private WithEvents Category As DataDynamics.ActiveReports.Label
    Private WithEvents lblSales As DataDynamics.ActiveReports.Label
    Private WithEvents Label1 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTitle As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Filled on each page header format with the user names, "(Type2)" and the current time, so
    ''' each page shows the time that page was laid out.
    ''' </summary>
    Friend WithEvents lblPages As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Prints the page counter at the top right, for example "P.2 / 5".
    ''' </summary>
    Friend WithEvents ReportInfo As DataDynamics.ActiveReports.ReportInfo
    Friend WithEvents txtIdKey As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtHINMEI As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtZaikoNow As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label3 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtZaikoFuryoSu As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' Red banner over the left of each detail row, shown only when PubBlnDemo is set; its design
    ''' width is too narrow to read until Detail_BeforePrint widens it.
    ''' </summary>
    Friend WithEvents lblDemo As DataDynamics.ActiveReports.Label
    Private WithEvents Label2 As DataDynamics.ActiveReports.Label
    Private WithEvents Label4 As DataDynamics.ActiveReports.Label
    Private WithEvents Label5 As DataDynamics.ActiveReports.Label
    Private WithEvents Label6 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtPRICE As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtGENKA As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtGENKA_Zaiko As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtGENKA_Furyo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents ReportHeader1 As DataDynamics.ActiveReports.ReportHeader
    Friend WithEvents ReportFooter1 As DataDynamics.ActiveReports.ReportFooter
    Friend WithEvents TextBox3 As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' The SummaryGroup settings here have no effect on the printed result, since
    ''' ReportFooter1_Format always assigns this box's value.
    ''' </summary>
    Friend WithEvents txtGENKA_ZaikoT As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtGENKA_FuryoT As DataDynamics.ActiveReports.TextBox

    ''' <summary>
    ''' Opened in ReportStart and closed in ReportEnd; it is the only field that keeps the
    ''' connection between those two events.
    ''' </summary>
    Private Obj_m_cnn As System.Data.OleDb.OleDbConnection        'DBのコネクション
    ''' <summary>
    ''' Counts detail rows for the whole run rather than per page, so the striping carries on across
    ''' page breaks.
    ''' </summary>
    Private m_iRow As Integer         '２行着の背景色を変更する為
    ''' <summary>
    ''' Summed from each row in Detail_Format, printed in the report footer, and reset to zero in
    ''' ReportStart.
    ''' </summary>
    Private ObjDblGenkaZaikoT As Double     '在庫原価計
    Private ObjDblGenkaFuryoT As Double     '不良原価計

    ''' <summary>
    ''' Builds the layout only; nothing touches the database until ReportStart runs.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Only the base class is disposed here; the reader and connection are closed in ReportEnd
    ''' instead.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    ' レポート デザイナ用メソッドです。コード エディタを使用して変更しないで
    ' ください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ComRptDtZaikoLine2))
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.Category = New DataDynamics.ActiveReports.Label
        Me.lblSales = New DataDynamics.ActiveReports.Label
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.lblTitle = New DataDynamics.ActiveReports.Label
        Me.lblPages = New DataDynamics.ActiveReports.Label
        Me.ReportInfo = New DataDynamics.ActiveReports.ReportInfo
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.Label6 = New DataDynamics.ActiveReports.Label
        Me.Label5 = New DataDynamics.ActiveReports.Label
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.txtIdKey = New DataDynamics.ActiveReports.TextBox
        Me.txtHINMEI = New DataDynamics.ActiveReports.TextBox
        Me.txtZaikoNow = New DataDynamics.ActiveReports.TextBox
        Me.txtZaikoFuryoSu = New DataDynamics.ActiveReports.TextBox
        Me.lblDemo = New DataDynamics.ActiveReports.Label
        Me.txtPRICE = New DataDynamics.ActiveReports.TextBox
        Me.txtGENKA = New DataDynamics.ActiveReports.TextBox
        Me.txtGENKA_Zaiko = New DataDynamics.ActiveReports.TextBox
        Me.txtGENKA_Furyo = New DataDynamics.ActiveReports.TextBox
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
        Me.ReportHeader1 = New DataDynamics.ActiveReports.ReportHeader
        Me.ReportFooter1 = New DataDynamics.ActiveReports.ReportFooter
        Me.TextBox3 = New DataDynamics.ActiveReports.TextBox
        Me.txtGENKA_ZaikoT = New DataDynamics.ActiveReports.TextBox
        Me.txtGENKA_FuryoT = New DataDynamics.ActiveReports.TextBox
        CType(Me.Category, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIdKey, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHINMEI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtZaikoNow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtZaikoFuryoSu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDemo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPRICE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGENKA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGENKA_Zaiko, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGENKA_Furyo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGENKA_ZaikoT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGENKA_FuryoT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Category, Me.lblSales, Me.Label1, Me.lblTitle, Me.lblPages, Me.ReportInfo, Me.Label3, Me.Label2, Me.Label4, Me.Label6, Me.Label5})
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
        Me.Category.Text = "CD"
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
        Me.lblSales.Text = "品名"
        Me.lblSales.Top = 0.6!
        Me.lblSales.Width = 4.6!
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
        Me.Label1.Left = 5.2!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; f" & _
            "ont-size: 9.75pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label1.Text = "現在庫"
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
        Me.lblPages.Width = 4.0!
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
        Me.ReportInfo.Left = 6.4!
        Me.ReportInfo.Name = "ReportInfo"
        Me.ReportInfo.Style = "text-align: right; vertical-align: middle; "
        Me.ReportInfo.Top = 0.0!
        Me.ReportInfo.Width = 4.0!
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
        Me.Label3.Left = 6.0!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; f" & _
            "ont-size: 9.75pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label3.Text = "不良在庫"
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
        Me.Label2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label2.Border.TopColor = System.Drawing.Color.Black
        Me.Label2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label2.Height = 0.19!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 6.8!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; f" & _
            "ont-size: 9.75pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label2.Text = "単価"
        Me.Label2.Top = 0.6!
        Me.Label2.Width = 0.8!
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
        Me.Label4.Left = 7.6!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; f" & _
            "ont-size: 9.75pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label4.Text = "原価"
        Me.Label4.Top = 0.6!
        Me.Label4.Width = 0.8!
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
        Me.Label6.Left = 8.4!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; f" & _
            "ont-size: 9.75pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label6.Text = "在庫原価計"
        Me.Label6.Top = 0.6!
        Me.Label6.Width = 1.0!
        '
        'Label5
        '
        Me.Label5.Border.BottomColor = System.Drawing.Color.Black
        Me.Label5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label5.Border.LeftColor = System.Drawing.Color.Black
        Me.Label5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label5.Border.RightColor = System.Drawing.Color.Black
        Me.Label5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label5.Border.TopColor = System.Drawing.Color.Black
        Me.Label5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label5.Height = 0.19!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 9.4!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; f" & _
            "ont-size: 9.75pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label5.Text = "不良原価計"
        Me.Label5.Top = 0.6!
        Me.Label5.Width = 1.0!
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtIdKey, Me.txtHINMEI, Me.txtZaikoNow, Me.txtZaikoFuryoSu, Me.lblDemo, Me.txtPRICE, Me.txtGENKA, Me.txtGENKA_Zaiko, Me.txtGENKA_Furyo})
        Me.Detail.Height = 0.2!
        Me.Detail.Name = "Detail"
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
        Me.txtIdKey.Left = 0.0!
        Me.txtIdKey.Name = "txtIdKey"
        Me.txtIdKey.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtIdKey.Text = "SEIKYUSAKI_CD"
        Me.txtIdKey.Top = 0.0!
        Me.txtIdKey.Width = 0.6!
        '
        'txtHINMEI
        '
        Me.txtHINMEI.Border.BottomColor = System.Drawing.Color.Black
        Me.txtHINMEI.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtHINMEI.Border.LeftColor = System.Drawing.Color.Black
        Me.txtHINMEI.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtHINMEI.Border.RightColor = System.Drawing.Color.Black
        Me.txtHINMEI.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHINMEI.Border.TopColor = System.Drawing.Color.Black
        Me.txtHINMEI.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtHINMEI.Height = 0.2!
        Me.txtHINMEI.Left = 0.6!
        Me.txtHINMEI.Name = "txtHINMEI"
        Me.txtHINMEI.Style = "font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtHINMEI.Text = "txtDANTAI_NM"
        Me.txtHINMEI.Top = 0.0!
        Me.txtHINMEI.Width = 4.6!
        '
        'txtZaikoNow
        '
        Me.txtZaikoNow.Border.BottomColor = System.Drawing.Color.Black
        Me.txtZaikoNow.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtZaikoNow.Border.LeftColor = System.Drawing.Color.Black
        Me.txtZaikoNow.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtZaikoNow.Border.RightColor = System.Drawing.Color.Black
        Me.txtZaikoNow.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtZaikoNow.Border.TopColor = System.Drawing.Color.Black
        Me.txtZaikoNow.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtZaikoNow.Height = 0.2!
        Me.txtZaikoNow.Left = 5.2!
        Me.txtZaikoNow.Name = "txtZaikoNow"
        Me.txtZaikoNow.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtZaikoNow.Text = "txtAdress"
        Me.txtZaikoNow.Top = 0.0!
        Me.txtZaikoNow.Width = 0.8!
        '
        'txtZaikoFuryoSu
        '
        Me.txtZaikoFuryoSu.Border.BottomColor = System.Drawing.Color.Black
        Me.txtZaikoFuryoSu.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtZaikoFuryoSu.Border.LeftColor = System.Drawing.Color.Black
        Me.txtZaikoFuryoSu.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtZaikoFuryoSu.Border.RightColor = System.Drawing.Color.Black
        Me.txtZaikoFuryoSu.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtZaikoFuryoSu.Border.TopColor = System.Drawing.Color.Black
        Me.txtZaikoFuryoSu.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtZaikoFuryoSu.Height = 0.2!
        Me.txtZaikoFuryoSu.Left = 6.0!
        Me.txtZaikoFuryoSu.Name = "txtZaikoFuryoSu"
        Me.txtZaikoFuryoSu.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtZaikoFuryoSu.Text = "txtTEL"
        Me.txtZaikoFuryoSu.Top = 0.0!
        Me.txtZaikoFuryoSu.Width = 0.8!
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
        Me.lblDemo.Style = "color: Red; text-align: center; font-weight: bold; font-size: 9pt; font-family: ＭＳ" & _
            " ゴシック; white-space: nowrap; vertical-align: middle; "
        Me.lblDemo.Text = "評　価　版　　評　価　版　　評　価　版　　評　価　版　　評　価　版　　評　価　版　　評　価　版"
        Me.lblDemo.Top = 0.0!
        Me.lblDemo.Width = 0.4!
        '
        'txtPRICE
        '
        Me.txtPRICE.Border.BottomColor = System.Drawing.Color.Black
        Me.txtPRICE.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPRICE.Border.LeftColor = System.Drawing.Color.Black
        Me.txtPRICE.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPRICE.Border.RightColor = System.Drawing.Color.Black
        Me.txtPRICE.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPRICE.Border.TopColor = System.Drawing.Color.Black
        Me.txtPRICE.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPRICE.Height = 0.2!
        Me.txtPRICE.Left = 6.8!
        Me.txtPRICE.Name = "txtPRICE"
        Me.txtPRICE.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtPRICE.Text = "txtTEL"
        Me.txtPRICE.Top = 0.0!
        Me.txtPRICE.Width = 0.8!
        '
        'txtGENKA
        '
        Me.txtGENKA.Border.BottomColor = System.Drawing.Color.Black
        Me.txtGENKA.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtGENKA.Border.LeftColor = System.Drawing.Color.Black
        Me.txtGENKA.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtGENKA.Border.RightColor = System.Drawing.Color.Black
        Me.txtGENKA.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGENKA.Border.TopColor = System.Drawing.Color.Black
        Me.txtGENKA.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtGENKA.Height = 0.2!
        Me.txtGENKA.Left = 7.6!
        Me.txtGENKA.Name = "txtGENKA"
        Me.txtGENKA.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtGENKA.Text = "txtTEL"
        Me.txtGENKA.Top = 0.0!
        Me.txtGENKA.Width = 0.8!
        '
        'txtGENKA_Zaiko
        '
        Me.txtGENKA_Zaiko.Border.BottomColor = System.Drawing.Color.Black
        Me.txtGENKA_Zaiko.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtGENKA_Zaiko.Border.LeftColor = System.Drawing.Color.Black
        Me.txtGENKA_Zaiko.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtGENKA_Zaiko.Border.RightColor = System.Drawing.Color.Black
        Me.txtGENKA_Zaiko.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGENKA_Zaiko.Border.TopColor = System.Drawing.Color.Black
        Me.txtGENKA_Zaiko.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtGENKA_Zaiko.Height = 0.2!
        Me.txtGENKA_Zaiko.Left = 8.4!
        Me.txtGENKA_Zaiko.Name = "txtGENKA_Zaiko"
        Me.txtGENKA_Zaiko.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtGENKA_Zaiko.Text = "txtTEL"
        Me.txtGENKA_Zaiko.Top = 0.0!
        Me.txtGENKA_Zaiko.Width = 1.0!
        '
        'txtGENKA_Furyo
        '
        Me.txtGENKA_Furyo.Border.BottomColor = System.Drawing.Color.Black
        Me.txtGENKA_Furyo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtGENKA_Furyo.Border.LeftColor = System.Drawing.Color.Black
        Me.txtGENKA_Furyo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtGENKA_Furyo.Border.RightColor = System.Drawing.Color.Black
        Me.txtGENKA_Furyo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtGENKA_Furyo.Border.TopColor = System.Drawing.Color.Black
        Me.txtGENKA_Furyo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtGENKA_Furyo.Height = 0.2!
        Me.txtGENKA_Furyo.Left = 9.4!
        Me.txtGENKA_Furyo.Name = "txtGENKA_Furyo"
        Me.txtGENKA_Furyo.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.txtGENKA_Furyo.Text = "txtTEL"
        Me.txtGENKA_Furyo.Top = 0.0!
        Me.txtGENKA_Furyo.Width = 1.0!
        '
        'PageFooter
        '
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
        Me.ReportFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.TextBox3, Me.txtGENKA_ZaikoT, Me.txtGENKA_FuryoT})
        Me.ReportFooter1.Height = 0.25!
        Me.ReportFooter1.Name = "ReportFooter1"
        '
        'TextBox3
        '
        Me.TextBox3.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.TextBox3.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.TextBox3.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox3.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.TextBox3.Height = 0.2!
        Me.TextBox3.Left = 0.0!
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: mid" & _
            "dle; "
        Me.TextBox3.Text = "　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　総　合　計"
        Me.TextBox3.Top = 0.0!
        Me.TextBox3.Width = 8.4!
        '
        'txtGENKA_ZaikoT
        '
        Me.txtGENKA_ZaikoT.Border.BottomColor = System.Drawing.Color.Black
        Me.txtGENKA_ZaikoT.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtGENKA_ZaikoT.Border.LeftColor = System.Drawing.Color.Black
        Me.txtGENKA_ZaikoT.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtGENKA_ZaikoT.Border.RightColor = System.Drawing.Color.Black
        Me.txtGENKA_ZaikoT.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGENKA_ZaikoT.Border.TopColor = System.Drawing.Color.Black
        Me.txtGENKA_ZaikoT.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtGENKA_ZaikoT.Height = 0.2!
        Me.txtGENKA_ZaikoT.Left = 8.4!
        Me.txtGENKA_ZaikoT.Name = "txtGENKA_ZaikoT"
        Me.txtGENKA_ZaikoT.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: mi" & _
            "ddle; "
        Me.txtGENKA_ZaikoT.SummaryGroup = "txtGENKA_Zaiko"
        Me.txtGENKA_ZaikoT.SummaryRunning = DataDynamics.ActiveReports.SummaryRunning.All
        Me.txtGENKA_ZaikoT.SummaryType = DataDynamics.ActiveReports.SummaryType.SubTotal
        Me.txtGENKA_ZaikoT.Text = "txtTEL"
        Me.txtGENKA_ZaikoT.Top = 0.0!
        Me.txtGENKA_ZaikoT.Width = 1.0!
        '
        'txtGENKA_FuryoT
        '
        Me.txtGENKA_FuryoT.Border.BottomColor = System.Drawing.Color.Black
        Me.txtGENKA_FuryoT.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtGENKA_FuryoT.Border.LeftColor = System.Drawing.Color.Black
        Me.txtGENKA_FuryoT.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtGENKA_FuryoT.Border.RightColor = System.Drawing.Color.Black
        Me.txtGENKA_FuryoT.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtGENKA_FuryoT.Border.TopColor = System.Drawing.Color.Black
        Me.txtGENKA_FuryoT.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtGENKA_FuryoT.Height = 0.2!
        Me.txtGENKA_FuryoT.Left = 9.4!
        Me.txtGENKA_FuryoT.Name = "txtGENKA_FuryoT"
        Me.txtGENKA_FuryoT.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: mi" & _
            "ddle; "
        Me.txtGENKA_FuryoT.SummaryGroup = "txtGENKA_Furyo"
        Me.txtGENKA_FuryoT.SummaryRunning = DataDynamics.ActiveReports.SummaryRunning.All
        Me.txtGENKA_FuryoT.SummaryType = DataDynamics.ActiveReports.SummaryType.SubTotal
        Me.txtGENKA_FuryoT.Text = "txtTEL"
        Me.txtGENKA_FuryoT.Top = 0.0!
        Me.txtGENKA_FuryoT.Width = 1.0!
        '
        'ComRptDtZaikoLine2
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 10.41!
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Bl" & _
                    "ack; font-family: MS UI Gothic; ddo-char-set: 128; ", "Normal"))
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
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIdKey, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHINMEI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtZaikoNow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtZaikoFuryoSu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDemo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPRICE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGENKA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGENKA_Zaiko, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGENKA_Furyo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGENKA_ZaikoT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGENKA_FuryoT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#Region "レポート開始 処理"
    Private Sub ComRptDtZaikoLine2_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DataInitialize

    End Sub

    ''' <summary>
    ''' Empty: rows come straight from the bound data reader, so nothing is supplied here.
    ''' </summary>
    Private Sub ComRptDtZaikoLine2_FetchData(ByVal sender As Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport3.FetchEventArgs) Handles MyBase.FetchData

    End Sub

#End Region

#Region "レポート終了 処理"
    Private Sub ComRptDtZaikoLine2_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportEnd
        ' The reader is closed before its connection, and only if DataSource still holds an
        ' OleDbDataReader.
        If TypeOf DataSource Is System.Data.OleDb.OleDbDataReader Then
            CType(DataSource, System.Data.OleDb.OleDbDataReader).Close()
        End If
        ' The Nothing check lets ReportEnd run safely even if ReportStart never created the
        ' connection.
        If Not Obj_m_cnn Is Nothing Then
            Obj_m_cnn.Close()
        End If

    End Sub
#End Region

#Region "レポート開始 処理"

    ''' <summary>
    ''' Runs before any row is read, so the connection, data source, page setup, field bindings and
    ''' counters all have to be ready when it returns.
    ''' </summary>
    Private Sub ComRptDtZaikoLine2_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        'データ抽出処理
        Dim ObjConnectString As String
        Dim objCMD As System.Data.OleDb.OleDbCommand
        ' This local goes out of scope, but the reader stays reachable through DataSource until
        ' ReportEnd closes it.
        Dim Obj_m_dtr As System.Data.OleDb.OleDbDataReader

        'Jet用コネクション文字列の設定
        ObjConnectString = ComMjOLE.P_JetMdbGetConnectString
        Obj_m_cnn = New System.Data.OleDb.OleDbConnection(ObjConnectString)
        ' The command text comes from PubStrArg0, and its result must have the columns IdKey,
        ' HINMEI, ZaikoNow, ZaikoFuryoSu, PRICE and GENKA named in the DataField settings below.
        objCMD = New System.Data.OleDb.OleDbCommand(ComMjVariable.PubStrArg0, Obj_m_cnn)
        ' The connection has to be open before ExecuteReader, and it stays busy with the reader
        ' until ReportEnd.
        Obj_m_cnn.Open()
        Obj_m_dtr = objCMD.ExecuteReader()
        ' The data reader is forward-only, so the report reads each row once, in query order.
        DataSource = Obj_m_dtr

        'ページサイズと余白を設定します。
        With PageSettings
            '上25mm
            .Margins.Top = 2.5 / 2.54
            '下8mm
            .Margins.Bottom = 0.8 / 2.54
            '左15mm
            .Margins.Left = 1.5 / 2.54
            '右5mm
            .Margins.Right = 0.5 / 2.54

            .PaperKind = Printing.PaperKind.Custom
            ' This overrides the Custom setting on the line above, so A4 is what takes effect.
            .PaperKind = Printing.PaperKind.A4
            ' Landscape A4 is 11.69 in wide, leaving about 10.9 in between the margins, which fits
            ' the 10.41 in PrintWidth.
            .Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Landscape

        End With

        'フィールド名
        txtIdKey.DataField = "IdKey"
        ' These settings replace the design-time bindings (txtIdKey was bound to "DTL_CD") and
        ' take effect for the rows read afterwards.
        txtHINMEI.DataField = "HINMEI"
        txtZaikoNow.DataField = "ZaikoNow"
        txtZaikoFuryoSu.DataField = "ZaikoFuryoSu"
        txtPRICE.DataField = "PRICE"
        txtGENKA.DataField = "GENKA"
        ' A computed field evaluated per row: GENKA 150 × ZaikoNow 12 prints as "1,800" with the
        ' format below.
        txtGENKA_Zaiko.DataField = "=GENKA*ZaikoNow"
        ' The detail cells compute their products from these expressions, while the footer totals
        ' come from the separate Double sums in Detail_Format.
        txtGENKA_Furyo.DataField = "=GENKA*ZaikoFuryoSu"

        ' "#,##0" shows whole numbers with thousands separators, so 1234567 prints as "1,234,567".
        txtPRICE.OutputFormat = "#,##0"
        txtGENKA.OutputFormat = "#,##0"
        txtGENKA_Zaiko.OutputFormat = "#,##0"
        txtGENKA_Furyo.OutputFormat = "#,##0"
        '明細行の背景色を変更する為
        m_iRow = 0

        ' Reset on every run so a second run does not carry over the previous totals.
        ObjDblGenkaZaikoT = 0     '在庫原価計
        ObjDblGenkaFuryoT = 0     '不良原価計
        lblTitle.Text = "在庫データ一覧"
        ' The demo flag is read once per run, so the banner is either shown on every row or hidden
        ' on every row.
        If ComMjVariable.PubBlnDemo = True Then
            lblDemo.Visible = True
        Else
            lblDemo.Visible = False
        End If
    End Sub
#End Region

#Region "明細の印刷が行われようとする時 処理"
    Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.BeforePrint
        ' Sets these cells to the row height so their borders line up across the row.
        txtIdKey.Height = Detail.Height
        ' Only the first four cells are resized here; the price and cost cells keep their 0.2 in
        ' design height.
        txtHINMEI.Height = Detail.Height
        txtZaikoNow.Height = Detail.Height
        txtZaikoFuryoSu.Height = Detail.Height

        If ComMjVariable.PubBlnDemo = True Then
            lblDemo.Height = Detail.Height
            ' The banner's design width is only 0.4 in, so in demo mode it is stretched across the
            ' full print width.
            lblDemo.Width = Me.PrintWidth
        End If
    End Sub
#End Region

#Region "明細の書式設定が行われようとする時 処理"
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format

        ' Each value is trimmed text, and VB converts the strings to numbers when multiplying. The
        ' IsNumeric check skips a row whose stock or cost is blank or not numeric, so that row
        ' adds nothing to the total.
        If IsNumeric(Trim(txtZaikoNow.Value & "")) = True And IsNumeric(Trim(txtGENKA.Value & "")) = True Then
            ' For example, ZaikoNow "12" and GENKA "150" add 1800 to the stock cost total.
            ObjDblGenkaZaikoT = ObjDblGenkaZaikoT + Trim(txtZaikoNow.Value & "") * Trim(txtGENKA.Value & "")
        End If

        ' The defective cost total follows the same rule as the stock total: for example,
        ' ZaikoFuryoSu "3" with GENKA "150" adds 450.
        If IsNumeric(Trim(txtZaikoFuryoSu.Value & "")) = True And IsNumeric(Trim(txtGENKA.Value & "")) = True Then
            ObjDblGenkaFuryoT = ObjDblGenkaFuryoT + Trim(txtZaikoFuryoSu.Value & "") * Trim(txtGENKA.Value & "")
        End If
        ' m_iRow starts at 0, so the first row is white and the rows after it alternate with light
        ' gray.
        If m_iRow Mod 2 = 0 Then
            Detail.BackColor = System.Drawing.Color.White
        Else
            Detail.BackColor = System.Drawing.Color.LightGray
        End If
        ' The counter is incremented after the colour is chosen, so the next row gets the other
        ' shade.
        m_iRow += 1
    End Sub
#End Region

#Region "ページ の書式設定が行われようとする時 処理"
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        ' The date string comes from P_DateFormat2 using DateTime.Now and the argument 120.
        lblPages.Text = ComMjVariable.PubStr_UserName1 & Space(1) & ComMjVariable.PubStr_UserName2 & Space(5) & "(Type2)" & Space(3) & MjComStringProc.P_DateFormat2(DateTime.Now, 120)
    End Sub
#End Region

#Region "レポートフッター の書式設定が行われようとする時 処理"
    Private Sub ReportFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter1.Format
        ' The footer shows the totals summed in Detail_Format, replacing whatever the summary
        ' settings would put in these boxes.
        txtGENKA_ZaikoT.Value = MjComStringProc.P_NumFormatVB(ObjDblGenkaZaikoT, "#,##0")
        ' The footer uses the same "#,##0" pattern as the detail columns, so the totals match
        ' their formatting.
        txtGENKA_FuryoT.Value = MjComStringProc.P_NumFormatVB(ObjDblGenkaFuryoT, "#,##0")
    End Sub
#End Region

End Class
