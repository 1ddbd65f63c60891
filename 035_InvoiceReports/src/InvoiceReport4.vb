' Declares the designer half of an ActiveReports 3 report class: a constructor that runs the
' ActiveReport3 base constructor and then InitializeComponent, a Dispose override that hands
' straight to the base class, and a long set of WithEvents fields. Those fields cover the report's
' sections (page header, detail, page footer and one group header/footer pair) and the labels,
' text boxes, lines, rich text boxes and picture placed in them. A region at the end adds private
' state that lasts for the life of one report instance. That state is an OleDb connection, a line
' counter, a paper-type code, a flag, the previous page's order number, an array of rich text
' boxes with its counter, and a millimetre-to-inch constant.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class InvoiceReport4
    Inherits DataDynamics.ActiveReports.ActiveReport3

    ''' <summary>
    ''' The debugger attribute makes the debugger step over this constructor by default instead of
    ''' stopping inside it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' Visual Basic requires the base constructor call to be the first statement, so the
        ' ActiveReport3 base is fully constructed before InitializeComponent runs.
        MyBase.New()
        InitializeComponent()
    End Sub

    'ActiveReport は Dispose をオーバーライドしてコンポーネント一覧を
    'クリーンアップします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Passes the disposing flag on unchanged, so whatever cleanup happens is done by
        ' ActiveReport3's own Dispose; no field declared in this class is released or set to
        ' Nothing here.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' WithEvents lets methods of this class handle a control's events through Handles clauses;
    ''' each field stays Nothing until an object is assigned, and handlers only fire for the object
    ''' currently held in the field.
    ''' </summary>
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail

    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
    ''' <summary>
    ''' When a group header has a break field set, ActiveReports starts a new header and footer pair
    ''' each time that field's value changes between detail rows, so this single pair gives one
    ''' level of grouping.
    ''' </summary>
    Private WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents labelHyoukabanInfo As DataDynamics.ActiveReports.Label
    Private WithEvents lblCustomerTelEtc As DataDynamics.ActiveReports.Label
    Private WithEvents lblToAdrs As DataDynamics.ActiveReports.Label
    Private WithEvents lblTitle As DataDynamics.ActiveReports.Label
    Private WithEvents lblTopRight1 As DataDynamics.ActiveReports.Label
    Private WithEvents Label5 As DataDynamics.ActiveReports.Label
    Private WithEvents Label13 As DataDynamics.ActiveReports.Label
    Private WithEvents Line11 As DataDynamics.ActiveReports.Line
    Private WithEvents Line13 As DataDynamics.ActiveReports.Line
    Private WithEvents Line17 As DataDynamics.ActiveReports.Line
    Private WithEvents Line18 As DataDynamics.ActiveReports.Line
    Private WithEvents lblTopRight2 As DataDynamics.ActiveReports.Label
    Private WithEvents txtOrderNo As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtTopRight1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtCarNameCarKindNm As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtTopRight2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtShonenTorokuGEEMM As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtShadaiBango As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtSokoKyori As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtKatashikiRuibetsuNo As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtDateShaken As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtGendokiKatashiki As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtCustomerCd As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtDateToroku As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtCutomerPostNo As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtCutomerName As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtCustomerGroupName As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtCustomerStaffName As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtCutomerAddress1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtCutomerAddress2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtCutomerAddress3 As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtCutomerTelNoView As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtCodeView As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtStaffName As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtHanbaiKbnNm As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtJishaTelFax As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtJishaAdress3 As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtJishaAdress2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtJishaAdress1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtJishaPostNo As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtJishaNm1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtJishaNm2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtUserNmTopInfo As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' Page-number text boxes come in several sets with different suffixes; each is a separate
    ''' control, so changing the format or binding of one set does not carry over to the others.
    ''' </summary>
    Private WithEvents txtPagesPH As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtMaxPagesPH As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtPagesGH As DataDynamics.ActiveReports.TextBox
    Private WithEvents DescriptionBox As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtLineTotalMoney As DataDynamics.ActiveReports.TextBox
    Private WithEvents Line20 As DataDynamics.ActiveReports.Line
    Private WithEvents Line21 As DataDynamics.ActiveReports.Line
    Private WithEvents Line22 As DataDynamics.ActiveReports.Line
    Private WithEvents Line26 As DataDynamics.ActiveReports.Line
    Private WithEvents Line28 As DataDynamics.ActiveReports.Line
    Private WithEvents txtMaxPages As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtPages As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtFurikomi1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtFurikomi3 As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtFurikomi2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtFurikomi4 As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtFurikomi5 As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtPagesPF As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtMaxPagesPF As DataDynamics.ActiveReports.TextBox
    Private WithEvents Line2 As DataDynamics.ActiveReports.Line
    Private WithEvents txtTotalMoneyView As DataDynamics.ActiveReports.TextBox
    Private WithEvents lblZenkaiSeikyuGaku As DataDynamics.ActiveReports.Label
    Private WithEvents lblGonyukinGaku As DataDynamics.ActiveReports.Label
    Private WithEvents lblKurikoshiGaku As DataDynamics.ActiveReports.Label
    Private WithEvents txtKurikoshiGaku As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtGonyukinGaku As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtZenkaiSeikyuGaku As DataDynamics.ActiveReports.TextBox
    Private WithEvents Line3 As DataDynamics.ActiveReports.Line
    Private WithEvents Line4 As DataDynamics.ActiveReports.Line
    Private WithEvents Line5 As DataDynamics.ActiveReports.Line
    Private WithEvents Line6 As DataDynamics.ActiveReports.Line
    Private WithEvents Line7 As DataDynamics.ActiveReports.Line
    Private WithEvents Line8 As DataDynamics.ActiveReports.Line
    Private WithEvents Line9 As DataDynamics.ActiveReports.Line
    Private WithEvents Line10 As DataDynamics.ActiveReports.Line
    Private WithEvents Line12 As DataDynamics.ActiveReports.Line
    Private WithEvents txtZan As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtNyukin As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtShohiyoMoneyTotal As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtGijutsuMoneyTotal As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtBuhinMoneyTotal As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtZenkai As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtSeikyu As DataDynamics.ActiveReports.TextBox
    Private WithEvents lblFurikomiInfo As DataDynamics.ActiveReports.Label
    Private WithEvents PF_Line4 As DataDynamics.ActiveReports.Line
    Private WithEvents PF_Line3 As DataDynamics.ActiveReports.Line
    Private WithEvents PF_Line1 As DataDynamics.ActiveReports.Line
    Private WithEvents txtTaxInfo As DataDynamics.ActiveReports.TextBox
    Private WithEvents PF_Line2 As DataDynamics.ActiveReports.Line
    Private WithEvents lblTaxInfo As DataDynamics.ActiveReports.Label
    Private WithEvents txtPF_Notes As DataDynamics.ActiveReports.TextBox
    Private WithEvents lblReportTypeInfo As DataDynamics.ActiveReports.Label
    Private WithEvents txtBlcNo As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtGH_OrderNo As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtYobiMemo0 As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtYobiMemo1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtYobiMemo2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtYobiMemo3 As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtYobiMemo4 As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtYobiMemo9 As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtYobiMemo8 As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtYobiMemo7 As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtYobiMemo6 As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtYobiMemo5 As DataDynamics.ActiveReports.TextBox
    Private WithEvents lblKonkaiOkaiageGaku As DataDynamics.ActiveReports.Label
    Private WithEvents txtKonkaiOkaiageGaku As DataDynamics.ActiveReports.TextBox
    Private WithEvents lblTotalMoneyInfo As DataDynamics.ActiveReports.Label
    Private WithEvents txtUri As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtMemSeikyu As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtTotalTaxView As DataDynamics.ActiveReports.TextBox
    Private WithEvents lblTotalTax As DataDynamics.ActiveReports.Label
    Private WithEvents Line14 As DataDynamics.ActiveReports.Line
    Private WithEvents Label10 As DataDynamics.ActiveReports.Label
    Private WithEvents Label9 As DataDynamics.ActiveReports.Label
    Private WithEvents Line16 As DataDynamics.ActiveReports.Line
    Private WithEvents Line19 As DataDynamics.ActiveReports.Line
    Private WithEvents txtSuryo As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtPrice As DataDynamics.ActiveReports.TextBox
    Private WithEvents Line25 As DataDynamics.ActiveReports.Line
    Private WithEvents Line24 As DataDynamics.ActiveReports.Line
    Private WithEvents txtUriTax As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtTaxInfoGF As DataDynamics.ActiveReports.TextBox
    Private WithEvents lblBackColor As DataDynamics.ActiveReports.Label
    Private WithEvents Line30 As DataDynamics.ActiveReports.Line
    Private WithEvents Label1 As DataDynamics.ActiveReports.Label
    Private WithEvents txtTax As DataDynamics.ActiveReports.TextBox
    Private WithEvents Line27 As DataDynamics.ActiveReports.Line
    Private WithEvents txtTaxInfoGF2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Line31 As DataDynamics.ActiveReports.Line
    Private WithEvents Line32 As DataDynamics.ActiveReports.Line
    Private WithEvents Line33 As DataDynamics.ActiveReports.Line
    Private WithEvents Line34 As DataDynamics.ActiveReports.Line
    Private WithEvents Line35 As DataDynamics.ActiveReports.Line
    Private WithEvents Line36 As DataDynamics.ActiveReports.Line
    Private WithEvents Line37 As DataDynamics.ActiveReports.Line
    Private WithEvents txtYobiMemoA As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' A Picture control holds an image rather than text, so it is sized and positioned
    ''' independently of the text boxes around it.
    ''' </summary>
    Private WithEvents picJisha As DataDynamics.ActiveReports.Picture
    Private WithEvents labelHyoukabanInfoDtl As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' RichTextBox controls, unlike the plain TextBox fields above, can hold formatted RTF or HTML
    ''' content, so one box can mix fonts, sizes or colours within its text.
    ''' </summary>
    Private WithEvents RtbCustomerTelEtc As DataDynamics.ActiveReports.RichTextBox
    Private WithEvents RtbUserTelFax As DataDynamics.ActiveReports.RichTextBox
    Private WithEvents RtbStaffNm As DataDynamics.ActiveReports.RichTextBox
    Private WithEvents RtbUserAdress4 As DataDynamics.ActiveReports.RichTextBox
    Private WithEvents RtbUserAdress1 As DataDynamics.ActiveReports.RichTextBox
    Private WithEvents RtbUserAdress2 As DataDynamics.ActiveReports.RichTextBox
    Private WithEvents RtbUserAdress3 As DataDynamics.ActiveReports.RichTextBox
    Private WithEvents RtbUserName1 As DataDynamics.ActiveReports.RichTextBox
    Private WithEvents RtbUserName2 As DataDynamics.ActiveReports.RichTextBox
    Private WithEvents RtbUserNmTopInfo As DataDynamics.ActiveReports.RichTextBox
    Private WithEvents txtCutomerAddress4 As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtCutomerAddress5 As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtCutomerAddress6 As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtCutomerAddress7 As DataDynamics.ActiveReports.TextBox
    Private WithEvents lblBillTorokuNo As DataDynamics.ActiveReports.Label

#Region "定数"

    ''' <summary>
    ''' Declaring the field creates no connection; it is Nothing until assigned, and nothing in this
    ''' class opens, closes or disposes it.
    ''' </summary>
    Private Obj_m_cnn As System.Data.OleDb.OleDbConnection
    ''' <summary>
    ''' An Integer field starts at 0, so the line count begins from zero for each new report
    ''' instance.
    ''' </summary>
    Private ObjIntLineCnt As Integer                         'OBJINT:明細行保持
    ''' <summary>
    ''' Also starts at 0 until set, so code reading it before assignment sees zero rather than a
    ''' real paper code.
    ''' </summary>
    Private ObjIntPaperType As Integer                       'OBJINT:請求書の紙情報
    ''' <summary>
    ''' A Boolean field starts as False until it is explicitly set.
    ''' </summary>
    Private ObjBlnTopStirngUmu As Boolean                    'OBJBLN:上段文言有無フラグ

    '前ページ末キー構成項目 出力データ保持 
    Private ObjStrPrintedOrderNoOld As String                'OBJSTR:PrevPage受注№
    ''' <summary>
    ''' Declared with no bounds, so the array is Nothing until ReDim or an assignment gives it
    ''' storage; indexing it before then throws a NullReferenceException.
    ''' </summary>
    Private ObjRT_JishaJoho() As DataDynamics.ActiveReports.RichTextBox '自社情報格納
    ''' <summary>
    ''' Starts at 0 and is kept next to the array above, so it can track how many of that array's
    ''' entries are in use.
    ''' </summary>
    Private ObjIntCntJishaLine As Integer                    '自社ラインカウント用
    ''' <summary>
    ''' Being a Const, the value is fixed at compile time. A length in millimetres multiplied by it
    ''' gives inches, the unit ActiveReports uses for control positions and sizes, so 25 mm becomes
    ''' 25 × 0.03937 = 0.98425 inches.
    ''' </summary>
    Private Const ObjCnDblOneMillimeter As Double = 0.03937  'OBJCD:１ミリ浮動少数点変換用

#End Region

End Class
