' Defines an ActiveReports 3 report class whose page header, detail and page footer sections carry
' text boxes and labels for amounts, tax information, payment details, page numbers, date parts
' and memo fields. This part declares those controls as fields, plus state shared across the
' report's run: an OleDb connection, a line counter, a paper-type code, a flag for a top string
' and an earlier order number. The constructor builds the base report and then calls
' InitializeComponent. Dispose passes straight to the base report.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class InvoiceReport2
    Inherits DataDynamics.ActiveReports.ActiveReport3

    ''' <summary>
    ''' The three sections are Private, and WithEvents lets methods declared with a Handles clause
    ''' receive their events.
    ''' </summary>
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
    ''' <summary>
    ''' Friend access makes these controls reachable from any code in the same assembly, not only
    ''' from this class. WithEvents keeps each one available to Handles-based event handlers.
    ''' </summary>
    Friend WithEvents txtTotalMoney As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTaxInfo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblTaxInfo As DataDynamics.ActiveReports.Label
    Friend WithEvents lblReportTypeInfo As DataDynamics.ActiveReports.Label
    Friend WithEvents txtBlcNo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtGH_OrderNo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtZenkaiSeikyuGaku As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblFurikomiInfo As DataDynamics.ActiveReports.Label
    Friend WithEvents txtFurikomi1 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtFurikomi3 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtFurikomi2 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtFurikomi4 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtFurikomi5 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPagesPF As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtMaxPagesPF As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPF_Notes As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtLineTotalMoney As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtBrakeKey As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblYYYY As DataDynamics.ActiveReports.Label
    Friend WithEvents lblMM As DataDynamics.ActiveReports.Label
    Friend WithEvents lblDD As DataDynamics.ActiveReports.Label
    Friend WithEvents lblPage As DataDynamics.ActiveReports.Label
    Friend WithEvents txtTotal As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtYobiMemo0 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtYobiMemo1 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtYobiMemo2 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtYobiMemo3 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtYobiMemo4 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtYobiMemo9 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtYobiMemo8 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtYobiMemo7 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtYobiMemo6 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtYobiMemo5 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblTaxVxxx As DataDynamics.ActiveReports.Label
    Friend WithEvents txtKonkaiOkaiageGaku As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label2 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtKurikoshiGaku As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTotalTaxView As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblTotalTax As DataDynamics.ActiveReports.Label
    Friend WithEvents txtUri As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox1 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtUriTax As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtSeikyu As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtZan As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtNyukin As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtZenkai As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTaxInfoGF As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtMemSeikyu As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTaxInfoGF2 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtYobiMemoA As DataDynamics.ActiveReports.TextBox
    Friend WithEvents labelHyoukabanInfoDtl As DataDynamics.ActiveReports.Label
    Friend WithEvents lblBillTorokuNo As DataDynamics.ActiveReports.Label

#Region "メンバ変数"

    'データソース
    Dim Obj_m_cnn As System.Data.OleDb.OleDbConnection
    '行数カウント
    Dim ObjIntLineCnt As Integer
    '帳票タイプ(１：請求書　２：納品書　３：領収書)
    Dim ObjIntPaperType As Integer

    'トップ文字列有無
    Dim ObjBlnTopStirngUmu As Boolean

    ''' <summary>
    ''' Holds an order number string between uses. Its value is Nothing until code assigns it, so
    ''' any comparison against it must allow for that first case.
    ''' </summary>
    Dim ObjStrPrintedOrderNoOld As String

#End Region

    ''' <summary>
    ''' By default, the debugger's Just My Code setting steps over this constructor.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' The ActiveReport3 base must be constructed first so that InitializeComponent adds its
        ' sections and controls to a report object that is already set up.
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' No resources owned by this class are released here; the disposing flag passes unchanged
        ' to the base report.
        MyBase.Dispose(disposing)
    End Sub

End Class
