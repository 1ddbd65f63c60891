Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class RptHANA4WP2
    Inherits DataDynamics.ActiveReports.ActiveReport3

    ''' <summary>
    ''' WithEvents lets handlers bind to these sections and controls through Handles clauses.
    ''' Assigning a new object to one of these fields moves its handlers to that object. Renaming a
    ''' field breaks every Handles clause that names it.
    ''' </summary>
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    ''' <summary>
    ''' The Detail section prints once for each record the report reads from its data source, so any
    ''' control placed in it repeats down the page, and handlers bound to its events run once per
    ''' record, in record order.
    ''' </summary>
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    ''' <summary>
    ''' The PageFooter section prints at the foot of every page, the last one included, and its
    ''' events run once per page, so anything set there is set again page by page rather than once
    ''' for the whole report.
    ''' </summary>
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
    ''' <summary>
    ''' A group header starts a new group each time the value of its DataField changes between
    ''' consecutive records; with no DataField set, the whole report forms a single group, so the
    ''' header prints just once, before the first Detail record.
    ''' </summary>
    Private WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    ''' <summary>
    ''' GroupFooter1 pairs with GroupHeader1 and prints after the last record of each group, before
    ''' the next group's header, so totals for a group belong here rather than in the Detail
    ''' section.
    ''' </summary>
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    ''' <summary>
    ''' Because these control fields are Private, only code in this class, including its other
    ''' Partial parts, can reach them; any other class has to go through members this class exposes.
    ''' </summary>
    Private WithEvents labelHyoukabanInfo As DataDynamics.ActiveReports.Label
    Private WithEvents lblToAdrs As DataDynamics.ActiveReports.Label
    Private WithEvents lblTitle As DataDynamics.ActiveReports.Label
    Private WithEvents lblTopRight1 As DataDynamics.ActiveReports.Label
    Private WithEvents lblMeisai As DataDynamics.ActiveReports.Label
    Private WithEvents Label9 As DataDynamics.ActiveReports.Label
    Private WithEvents Label10 As DataDynamics.ActiveReports.Label
    Private WithEvents Label13 As DataDynamics.ActiveReports.Label
    Private WithEvents Label16 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Line controls keep their end points as X1, Y1, X2 and Y2 in inches, measured from the
    ''' top-left corner of their own section, so a millimetre measure must first be multiplied by
    ''' ObjCnDblOneMillimeter: 20 mm gives 0.7874 in.
    ''' </summary>
    Private WithEvents LinePH1 As DataDynamics.ActiveReports.Line
    Private WithEvents Line13 As DataDynamics.ActiveReports.Line
    Private WithEvents Line14 As DataDynamics.ActiveReports.Line
    Private WithEvents Line16 As DataDynamics.ActiveReports.Line
    Private WithEvents Line17 As DataDynamics.ActiveReports.Line
    Private WithEvents Line18 As DataDynamics.ActiveReports.Line
    Private WithEvents Line19 As DataDynamics.ActiveReports.Line
    Private WithEvents lblTopRight2 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Unlike a Label, an ActiveReports TextBox can be bound to a data column through its
    ''' DataField, which fills it again for each record; setting its Text or Value in a section's
    ''' Format event changes what prints for that pass.
    ''' </summary>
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
    ''' <summary>
    ''' A TextBox whose content is longer than its width wraps inside its fixed height unless
    ''' CanGrow is True, in which case the section grows taller to fit it; long multi-line text can
    ''' be clipped if that property is off.
    ''' </summary>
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
    Private WithEvents txtPagesPH As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtMaxPagesPH As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtPagesGH As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtNaiyo As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtPrice As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtTax As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtSuryo As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtLineTotalMoney As DataDynamics.ActiveReports.TextBox
    Private WithEvents Line20 As DataDynamics.ActiveReports.Line
    Private WithEvents Line21 As DataDynamics.ActiveReports.Line
    Private WithEvents Line22 As DataDynamics.ActiveReports.Line
    Private WithEvents Line24 As DataDynamics.ActiveReports.Line
    Private WithEvents Line25 As DataDynamics.ActiveReports.Line
    Private WithEvents Line26 As DataDynamics.ActiveReports.Line
    Private WithEvents Line27 As DataDynamics.ActiveReports.Line
    Private WithEvents Line28 As DataDynamics.ActiveReports.Line
    Private WithEvents txtMaxPages As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtPages As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtKazeiTotalView As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label24 As DataDynamics.ActiveReports.Label
    Private WithEvents Label21 As DataDynamics.ActiveReports.Label
    Private WithEvents txtHikazeiTotalView As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label19 As DataDynamics.ActiveReports.Label
    Private WithEvents lblFurikomiInfo As DataDynamics.ActiveReports.Label
    Private WithEvents lblTotalMoneyInfo As DataDynamics.ActiveReports.Label
    Private WithEvents txtTotalMoneyView As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtShohizeiMoneyView As DataDynamics.ActiveReports.TextBox
    Private WithEvents lblFooterTaxInfo As DataDynamics.ActiveReports.Label
    Private WithEvents Line30 As DataDynamics.ActiveReports.Line
    Private WithEvents Line32 As DataDynamics.ActiveReports.Line
    Private WithEvents Line33 As DataDynamics.ActiveReports.Line
    Private WithEvents Line35 As DataDynamics.ActiveReports.Line
    Private WithEvents Line36 As DataDynamics.ActiveReports.Line
    Private WithEvents Line37 As DataDynamics.ActiveReports.Line
    Private WithEvents txtTaxInfo As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtFurikomi1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtFurikomi3 As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtFurikomi2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtFurikomi4 As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtFurikomi5 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Line41 As DataDynamics.ActiveReports.Line
    Private WithEvents txtShohizeiMoney As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtHikazeiTotal As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtShohiyoMoneyTotal As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtGijutsuMoneyTotal As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtBuhinMoneyTotal As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtKazeiTotal As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtTotalMoney As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtPagesPF As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtMaxPagesPF As DataDynamics.ActiveReports.TextBox
    Private WithEvents Line44 As DataDynamics.ActiveReports.Line
    Private WithEvents Line45 As DataDynamics.ActiveReports.Line
    Private WithEvents Line1 As DataDynamics.ActiveReports.Line
    Private WithEvents Line2 As DataDynamics.ActiveReports.Line
    Private WithEvents lblTaxInfo As DataDynamics.ActiveReports.Label
    Private WithEvents txtYobiMemoA As DataDynamics.ActiveReports.TextBox
    Private WithEvents lblTotalNyukinGaku As DataDynamics.ActiveReports.Label
    Private WithEvents txtTotalNyukinGaku As DataDynamics.ActiveReports.TextBox
    Private WithEvents Line3 As DataDynamics.ActiveReports.Line
    ''' <summary>
    ''' A RichTextBox, unlike a TextBox or Label, can show several fonts, sizes or colours inside
    ''' one control by holding RTF or HTML content, which lets the Rtb fields below be filled and
    ''' handled one after another in the same way.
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
    Private WithEvents txtYobiMemo1 As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' The address fields are declared in the order 5, 4, 6, 7; declaration order has no effect on
    ''' layout or print order, since each control prints where its section and its Location put it,
    ''' so code must pick each one by name.
    ''' </summary>
    Private WithEvents txtCutomerAddress5 As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtCutomerAddress4 As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtCutomerAddress6 As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtCutomerAddress7 As DataDynamics.ActiveReports.TextBox
    Private WithEvents labelHyoukabanInfoPF As DataDynamics.ActiveReports.Label
    Private WithEvents txtNotes As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' ActiveReports reads a control's properties as its section renders, so a change made in a
    ''' section's Format event shows from that rendering on, while a change made after the report
    ''' has run shows nowhere.
    ''' </summary>
    Private WithEvents lblBillTorokuNo As DataDynamics.ActiveReports.Label

    'conncectionを呼び出し元から受け取る(委譲)
    Private Obj_m_cnn As System.Data.OleDb.OleDbConnection

    '印刷時の行数初期化
    Private ObjIntLineCnt As Integer

#Region "【印刷処理】紙種別判定（印字開始行数や表示・非表示設定を行う）"
    ''' <summary>
    ''' These fields start at their type defaults until the report sets them: 0 for the Integers,
    ''' False for the Boolean and Nothing for the array. Code that reads them earlier sees those
    ''' defaults.
    ''' </summary>
    Private ObjIntPaperType As Integer          '用紙区分
    ''' <summary>
    ''' As an instance field rather than a local, its value lasts for the life of this report
    ''' object, so a value set in one section event is still seen by every later event, on later
    ''' pages too.
    ''' </summary>
    Private ObjBlnTopStirngUmu As Boolean       '最上段文字印字有無
    ''' <summary>
    ''' This array stays Nothing until one is assigned, so indexing or looping over it before then
    ''' throws NullReferenceException. Its element type matches the Rtb controls declared above.
    ''' </summary>
    Private ObjRT_JishaJoho As DataDynamics.ActiveReports.RichTextBox()    '自社情報設定用配列
    ''' <summary>
    ''' If this count is used as a bound when indexing ObjRT_JishaJoho, it has to stay at or below
    ''' that array's Length, or indexing throws IndexOutOfRangeException; with 3 elements the valid
    ''' indexes are 0 to 2.
    ''' </summary>
    Private ObjIntCntJishaLine As Integer       '自社設定行数
#End Region

#Region "定数定義"
    ''' <summary>
    ''' Inches per millimetre, because ActiveReports positions and sizes controls in inches.
    ''' Multiplying a millimetre measure by it gives inches: 10 mm becomes 0.3937 in, and the 297 mm
    ''' height of an A4 sheet becomes about 11.69 in.
    ''' </summary>
    Private Const ObjCnDblOneMillimeter As Double = 0.03937
#End Region

    ''' <summary>
    ''' This attribute makes the debugger step over the constructor. Every WithEvents field above
    ''' starts as Nothing, so any constructor code that touches a control belongs after the
    ''' InitializeComponent call.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' This only forwards to the base class, so the base cleanup still runs. The OLE DB connection
    ''' in Obj_m_cnn is not closed or disposed here, so it stays with the caller that supplied it.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Passing disposing through unchanged lets the base class tell an explicit Dispose call
        ' (True), where managed members such as the report's sections and controls may be
        ' released, from finalization (False), where they must not be touched.
        MyBase.Dispose(disposing)
    End Sub

End Class
