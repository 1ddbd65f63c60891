Option Strict Off
Option Explicit On
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

''' <summary>
''' Builds a printable inventory list from an OLE DB query, one detail row per record. ReportStart
''' opens the connection held in Obj_m_cnn, runs the SQL found in ComMjVariable.PubStrArg0, and
''' binds the open reader as the data source. The same handler also sets the A4 page setup and the
''' column bindings. For each record, Detail_Format shades the row by the parity of m_iRow, and
''' Detail_BeforePrint stretches the cells so their borders meet. The page header rebuilds its user
''' and time line on every page, and ReportEnd closes the reader and disposes the connection once
''' printing is over.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Public Class ComRptDtZaikoLine
    Inherits DataDynamics.ActiveReports.ActiveReport3

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

#Region "Designer Generated Code"
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ComRptDtZaikoLine))
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.Category = New DataDynamics.ActiveReports.Label
        Me.lblSales = New DataDynamics.ActiveReports.Label
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.lblTitle = New DataDynamics.ActiveReports.Label
        Me.lblPages = New DataDynamics.ActiveReports.Label
        Me.ReportInfo = New DataDynamics.ActiveReports.ReportInfo
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.txtIdKey = New DataDynamics.ActiveReports.TextBox
        Me.txtHINMEI = New DataDynamics.ActiveReports.TextBox
        Me.txtZaikoNow = New DataDynamics.ActiveReports.TextBox
        Me.txtZaikoFuryoSu = New DataDynamics.ActiveReports.TextBox
        Me.lblDemo = New DataDynamics.ActiveReports.Label
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
        CType(Me.Category, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIdKey, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHINMEI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtZaikoNow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtZaikoFuryoSu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDemo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Category, Me.lblSales, Me.Label1, Me.lblTitle, Me.lblPages, Me.ReportInfo, Me.Label3})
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
        Me.ReportInfo.Left = 4.0!
        Me.ReportInfo.Name = "ReportInfo"
        Me.ReportInfo.Style = "text-align: right; vertical-align: middle; "
        Me.ReportInfo.Top = 0.0!
        Me.ReportInfo.Width = 2.8!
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
        Me.Label3.Left = 6.0!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "color: Black; ddo-char-set: 0; text-align: center; background-color: Gainsboro; f" & _
            "ont-size: 9.75pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.Label3.Text = "不良在庫"
        Me.Label3.Top = 0.6!
        Me.Label3.Width = 0.8!
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtIdKey, Me.txtHINMEI, Me.txtZaikoNow, Me.txtZaikoFuryoSu, Me.lblDemo})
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
        Me.txtZaikoFuryoSu.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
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
        Me.lblDemo.Left = 0.2!
        Me.lblDemo.Name = "lblDemo"
        Me.lblDemo.Style = "color: Red; text-align: center; font-weight: bold; font-size: 9pt; font-family: ＭＳ" & _
            " ゴシック; white-space: nowrap; vertical-align: middle; "
        Me.lblDemo.Text = "評　価　版　　評　価　版　　評　価　版　　評　価　版　　評　価　版　　評　価　版　　評　価　版"
        Me.lblDemo.Top = 0.0!
        Me.lblDemo.Width = 6.4!
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0.0!
        Me.PageFooter.Name = "PageFooter"
        '
        'ComRptDtZaikoLine
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.8!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Bla" & _
                    "ck; font-family: MS UI Gothic; ddo-char-set: 128; ", "Normal"))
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
        CType(Me.txtIdKey, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHINMEI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtZaikoNow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtZaikoFuryoSu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDemo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    ''' <summary>
    ''' Header captions and detail boxes share the lefts 0, 0.6, 5.2 and 6.0, and the widths
    ''' 0.6+4.6+0.8+0.8 add up to PrintWidth 6.8, so resizing a column means changing both sections
    ''' and PrintWidth together.
    ''' </summary>
    Private WithEvents Category As DataDynamics.ActiveReports.Label
    Private WithEvents lblSales As DataDynamics.ActiveReports.Label
    Private WithEvents Label1 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTitle As DataDynamics.ActiveReports.Label
    Friend WithEvents lblPages As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' The page placeholders are filled by the report, so page 2 of 5 prints "P.2 / 5".
    ''' </summary>
    Friend WithEvents ReportInfo As DataDynamics.ActiveReports.ReportInfo
    Friend WithEvents txtIdKey As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtHINMEI As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtZaikoNow As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label3 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtZaikoFuryoSu As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblDemo As DataDynamics.ActiveReports.Label
#End Region

    ''' <summary>
    ''' Counts detail rows formatted since ReportStart; only its parity is used.
    ''' </summary>
    Private m_iRow As Integer                       'データレコード内のカレントレコード位置
    ''' <summary>
    ''' Holds a value only between ReportStart and ReportEnd, and is Nothing after a failed query or
    ''' once ReportEnd has run.
    ''' </summary>
    Private Obj_m_cnn As System.Data.OleDb.OleDbConnection   'コネクション

    ''' <summary>
    ''' TryCast yields Nothing when DataSource is not an OleDbDataReader, and the reader is closed
    ''' only in the other case. Clearing the field lets a repeated call skip the Dispose.
    ''' </summary>
    Private Sub ComRptDtZaikoLine_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportEnd

        Dim L_Rs As System.Data.OleDb.OleDbDataReader = TryCast(Me.DataSource, System.Data.OleDb.OleDbDataReader)
        If Not L_Rs Is Nothing Then
            L_Rs.Close()
        End If
        If Not Obj_m_cnn Is Nothing Then
            Obj_m_cnn.Dispose()
            Obj_m_cnn = Nothing
        End If

    End Sub

    Private Sub ComRptDtZaikoLine_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart

        Dim L_sqlComm As System.Data.OleDb.OleDbCommand
        Dim L_Rs As System.Data.OleDb.OleDbDataReader

        Dim L_StrCn As String
        L_StrCn = ComMjOLE.P_JetMdbGetConnectString

        Obj_m_cnn = New System.Data.OleDb.OleDbConnection(L_StrCn)
        ' The SQL comes from PubStrArg0, which must hold the query before the report starts.
        L_sqlComm = New System.Data.OleDb.OleDbCommand(ComMjVariable.PubStrArg0, Obj_m_cnn)
        Obj_m_cnn.Open()
        Try
            L_Rs = L_sqlComm.ExecuteReader()
        Catch
            ' The connection is disposed here before rethrowing, so the caller sees the original
            ' error and ReportEnd finds nothing left to dispose.
            Obj_m_cnn.Dispose()
            Obj_m_cnn = Nothing
            Throw
        End Try

        ' The report reads straight from this open reader, so the connection must stay open until
        ' every row has been printed.
        Me.DataSource = L_Rs
        ' Margins are in inches: 0.3937 is 1 cm, 0.19685 is 0.5 cm and 0.7874 is 2 cm.
        Me.PageSettings.Margins.Top = 0.3937
        Me.PageSettings.Margins.Bottom = 0.19685
        Me.PageSettings.Margins.Left = 0.7874
        Me.PageSettings.Margins.Right = 0.19685
        Me.PageSettings.PaperKind = Drawing.Printing.PaperKind.Custom
        ' A4 is the last value set, so it is the paper size used.
        Me.PageSettings.PaperKind = Drawing.Printing.PaperKind.A4
        Me.PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Portrait

        ' These names replace the designer's DataField values and must match the column names
        ' returned by the query in PubStrArg0.
        Me.txtIdKey.DataField = "IdKey"
        Me.txtHINMEI.DataField = "HINMEI"
        Me.txtZaikoNow.DataField = "ZaikoNow"
        Me.txtZaikoFuryoSu.DataField = "ZaikoFuryoSu"

        ' Resetting the counter here makes the first row white again on each run.
        m_iRow = 0

        ' print title
        Me.lblTitle.Text = "在庫データ一覧"

        ' Visibility is set again on each run, so one report object follows the current flag.
        If ComMjVariable.PubBlnDemo = True Then
            Me.lblDemo.Visible = True
        Else
            Me.lblDemo.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Each bordered cell is made as tall as the section, so the vertical rules run the full row
    ''' height and join the rows above and below.
    ''' </summary>
    Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.BeforePrint

        '-------------------------------------------------------------------------------
        '   縦罫線の高さ調整
        '-------------------------------------------------------------------------------
        Me.txtIdKey.Height = Me.Detail.Height
        Me.txtHINMEI.Height = Me.Detail.Height
        Me.txtZaikoNow.Height = Me.Detail.Height
        Me.txtZaikoFuryoSu.Height = Me.Detail.Height
        ' The label is resized only when it is shown; a hidden label keeps its designer height.
        If ComMjVariable.PubBlnDemo = True Then
            Me.lblDemo.Height = Me.Detail.Height
        End If

    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' Even rows are white and odd rows gray, so row 0 is white, row 1 gray, row 2 white.
        If m_iRow Mod 2 = 0 Then
            Me.Detail.BackColor = Color.White
        Else
            Me.Detail.BackColor = Color.LightGray
        End If
        ' Format runs once per record, so the counter moves on after the color is chosen: with
        ' m_iRow at 3 the row is gray and the next value is 4.
        m_iRow = m_iRow + 1
    End Sub

    ''' <summary>
    ''' The line is two user names joined by one space, then five spaces, "(Type1)", three spaces,
    ''' and the current time passed through P_DateFormat2 with 120.
    ''' </summary>
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format

        ' This is rebuilt on every page, so each page shows the time that page was formatted.
        Me.lblPages.Text = _
               ComMjVariable.PubStr_UserName1 & Space(1) & ComMjVariable.PubStr_UserName2 & _
                Space(5) & "(Type1)" & Space(3) & _
               MjComStringProc.P_DateFormat2(CStr(System.DateTime.Now), 120)
    End Sub

End Class
