' Declares an ActiveReports 3 report class with its page header, detail and page footer sections,
' the text boxes and labels placed in them, and fields that hold printing state for one report
' run. Each section and control field is declared WithEvents, so handlers in this class can attach
' to it with Handles clauses. The constructor builds the base report first and then calls
' InitializeComponent. The state fields start at their type defaults: 0 for the integers, False
' for the Booleans, and Nothing for the strings and the connection.
Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class EstimateReport2
    Inherits DataDynamics.ActiveReports.ActiveReport3
    '******************************************************************************
    '　機能：自販機・サービスマシン・器具・家電売上帳票
    '　　　：イベント処理部
    '　作成：2015/03/03 
    '******************************************************************************

    'メモ: 以下のプロシージャは Active Reports 設計ツールで必要です。
    'デザイナー プロシージャは、Active Reports 設計ツールを使用して修正できます。
    '他のプロシージャは使用しないでください。コード エディターで修正すると、
    'エディターは設計ツールを使って修正できなくなります。
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    ''' <summary>
    ''' Detail is the ActiveReports section repeated once per data record, between the page header
    ''' and the page footer.
    ''' </summary>
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
    ''' <summary>
    ''' Friend makes these controls reachable from other code in the same assembly, so their values
    ''' can be set from outside the report class. WithEvents lets Handles clauses bind to their
    ''' events.
    ''' </summary>
    Friend WithEvents txtTotalMoney As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTaxInfo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblTaxInfo As DataDynamics.ActiveReports.Label
    Friend WithEvents lblReportTypeInfo As DataDynamics.ActiveReports.Label
    Friend WithEvents BlcNoBox As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtGH_OrderNo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTotalView As DataDynamics.ActiveReports.TextBox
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
    ''' <summary>
    ''' The memo boxes are declared as 0 to 4, then 9 down to 5, then A; the order of field
    ''' declarations has no effect on where the controls appear.
    ''' </summary>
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
    Friend WithEvents txtYobiMemoA As DataDynamics.ActiveReports.TextBox
    Friend WithEvents labelHyoukabanInfoDtl As DataDynamics.ActiveReports.Label
    Friend WithEvents txtGH_Brake As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TaxKindBox As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDtlGhBrake As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox1 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTaxNoneInfo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblBillTorokuNo As DataDynamics.ActiveReports.Label

#Region "メンバー定数・メンバー変数の宣言"
    ''' <summary>
    ''' The OleDb connection field stays Nothing until something assigns it, so any use of it must
    ''' come after that assignment.
    ''' </summary>
    Dim Obj_m_cnn As System.Data.OleDb.OleDbConnection

    '現在の行数
    Dim ObjIntLineCnt As Integer

    '用紙タイプ
    Dim ObjIntPaperType As Integer

    'ヘッダ部出力フラグ（自販機売上帳票用）
    Dim ObjBlnTopStirngUmu As Boolean

    '印字済直伝票№
    Dim ObjStrPrintedOrderNoOld As String

    '印字済みGH_Brake
    Dim ObjStrGH_BrakeOld As String

    '印字済み
    Dim ObjBlnTaxNonPrint As Boolean
#End Region

#Region "コンストラクタ"
    '******************************************************************************
    '　機能：コンストラクタ
    '　　　　（HANA4Ui080SMVEのFrmPrvwから実行されるときはここから始まります）
    '　作成：2015/03/03 
    '******************************************************************************
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' MyBase.New must run first so the ActiveReport3 base exists before InitializeComponent
        ' works on this instance.
        MyBase.New()

        'この呼び出しは、Active Web スコープ デザイナーで必要です。
        InitializeComponent()

    End Sub

#End Region

    ''' <summary>
    ''' Dispose adds no cleanup of its own and passes the disposing flag unchanged to the
    ''' ActiveReport3 base.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

End Class
