' Defines the estimate report as an ActiveReports 3 report, built from a page header, a detail
' section, a page footer and one group header and footer pair, with labels, text boxes, lines and
' rich text boxes declared WithEvents so their events can be handled with Handles clauses. The
' constructor runs InitializeComponent, so none of the control fields may be used before it
' returns. Beside the controls, each report instance keeps its own state: an OLE DB connection, a
' detail line counter, a paper type, a header flag and remembered previous key values. A constant
' gives the size of one millimetre for layout work. Option Strict Off allows late binding and
' implicit narrowing conversions in this class.
Option Strict Off
Option Explicit On

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class EstimateReport
    Inherits DataDynamics.ActiveReports.ActiveReport3

    ''' <summary>
    ''' The three page-level sections are Private, so only this class can touch them. The group
    ''' sections and every control field below are Friend, so other code in the same assembly can
    ''' read or set them.
    ''' </summary>
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
    Friend WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Friend WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Friend WithEvents labelHyoukabanInfo As DataDynamics.ActiveReports.Label
    Friend WithEvents lblToAdrs As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTitle As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTopRight1 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblMeisai As DataDynamics.ActiveReports.Label
    Friend WithEvents Label9 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label10 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label13 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label16 As DataDynamics.ActiveReports.Label
    Friend WithEvents Line11 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line13 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line14 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line16 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line17 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line18 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line19 As DataDynamics.ActiveReports.Line
    Friend WithEvents lblTopRight2 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtOrderNo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTopRight1 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCarNameCarKindNm As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTopRight2 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtShonenTorokuGEEMM As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtShadaiBango As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtSokoKyori As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtKatashikiRuibetsuNo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDateShaken As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtGendokiKatashiki As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCustomerCd As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDateToroku As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCutomerPostNo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCutomerName As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCustomerGroupName As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCustomerStaffName As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCutomerAddress1 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCutomerAddress2 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCutomerAddress3 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCutomerTelNoView As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCodeView As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtStaffName As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtHanbaiKbnNm As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtJishaTelFax As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtJishaAdress3 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtJishaAdress2 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtJishaAdress1 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtJishaPostNo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtJishaNm1 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtJishaNm2 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtUserNmTopInfo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPagesPH As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtMaxPagesPH As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPagesGH As DataDynamics.ActiveReports.TextBox
    Friend WithEvents ItemDescriptionBox As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPrice As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTax As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtSuryo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtLineTotalMoney As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Line20 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line21 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line22 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line24 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line25 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line26 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line27 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line28 As DataDynamics.ActiveReports.Line
    Friend WithEvents txtMaxPages As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPages As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtFurikomi1 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtFurikomi3 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtFurikomi2 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtFurikomi4 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtFurikomi5 As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' This is the only rich text box held in its own field here; the other rich text boxes are
    ''' kept in the ObjRT_JishaJoho array further down.
    ''' </summary>
    Friend WithEvents RtbUserNmTopInfo As DataDynamics.ActiveReports.RichTextBox
    Friend WithEvents txtTotalNyukinGaku As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblTotalNyukinGaku As DataDynamics.ActiveReports.Label
    Friend WithEvents LineHdTate4B As DataDynamics.ActiveReports.Line
    Friend WithEvents txtCutomerAddress4 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCutomerAddress5 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCutomerAddress6 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCutomerAddress7 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblBillTorokuNo As DataDynamics.ActiveReports.Label

    ''' <summary>
    ''' The connection is never opened, closed or assigned in this file, so its lifetime belongs to
    ''' whichever code sets it.
    ''' </summary>
    Private Obj_m_cnn As System.Data.OleDb.OleDbConnection 'SQL接続子

    ''' <summary>
    ''' A Dim at class level is Private. This counter and the fields after it start at 0, False or
    ''' Nothing in each new report instance, so state does not carry over from one run to the next.
    ''' </summary>
    Dim ObjIntLineCnt As Integer                 'メイン明細行数
    Dim ObjIntPaperType As Integer               '用紙区分   1:4枚複写、2:3枚複写
    Dim ObjBlnTopStirngUmu As Boolean            'ヘッダー文字列表示有無
    ''' <summary>
    ''' Both strings start as Nothing. A caller that compares keys against them must keep them
    ''' updated after each row, or every row will look like a new break.
    ''' </summary>
    Dim ObjStrPrintedOrderNoOld As String        '伝票番号のブレイクチェック用一時変数
    Dim ObjStrGH_BrakeOld As String              '項目B自由項目（明細表示）ブレイクチェック用一時変数

    ''' <summary>
    ''' The array is declared without bounds, so it stays Nothing until it is ReDim'd. Any code that
    ''' indexes it must size it first, and keep ObjIntCntJishaLine in step with the number of
    ''' elements in use.
    ''' </summary>
    Dim ObjRT_JishaJoho() As DataDynamics.ActiveReports.RichTextBox   'リッチテキストボックス（自社情報）
    Dim ObjIntCntJishaLine As Integer            'リッチ文字列の行数カウンター

    ''' <summary>
    ''' This is one millimetre in inches, the unit ActiveReports uses for positions and sizes.
    ''' Multiplying a length in millimetres by it gives inches; for example, 10 mm gives 0.3937 in.
    ''' </summary>
    Const ObjCnDblOneMillimeter As Double = 0.03937

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this constructor, which exists only so that
    ''' the controls are created through InitializeComponent.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Dispose passes the disposing flag straight to ActiveReport3. It does nothing with Obj_m_cnn,
    ''' so the connection must be closed by its owner.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

End Class
