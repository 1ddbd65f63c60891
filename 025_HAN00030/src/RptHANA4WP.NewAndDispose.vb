' Declares the section and control fields, shared private state and lifetime members of an
' ActiveReports 3 report class that is split across partial files. The page header, detail and
' page footer sections and the labels, text boxes and lines placed on them are held as WithEvents
' fields, so handlers in other parts of the class can bind to them with Handles clauses. The
' private fields carry state for those parts to share: an OleDb connection, a line counter, the
' paper-type code, an array of rich text boxes with its own count, and a millimetre-to-inch
' factor. Construction only runs InitializeComponent, and disposal is passed straight to the base
' report.
#Region "Imports"
Imports System.Data.SqlClient
Imports jp.co.calbetor.common
Imports jp.co.calbetor.common.report
Imports jp.co.calbetor.common.dataaccess
#End Region

#Region "RptHANA4WP クラス"

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class RptHANA4WP
    Inherits DataDynamics.ActiveReports.ActiveReport3

    ''' <summary>
    ''' The three section fields are Private, unlike the Friend controls below. Only code inside
    ''' this class can reach the sections themselves, while any code in the same assembly can read
    ''' or set the controls directly.
    ''' </summary>
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
    Friend WithEvents lblToAdrs As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTitle As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTopRight1 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Numbered fields such as Label2 or Line2 carry no role in their names and differ only in
    ''' their layout settings, so check where one is placed on the page before changing or reusing
    ''' it.
    ''' </summary>
    Friend WithEvents Label2 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblPH1 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblShameiShashu As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTorokuNo As DataDynamics.ActiveReports.Label
    Friend WithEvents Label6 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label7 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKatashikiRuibetsu As DataDynamics.ActiveReports.Label
    Friend WithEvents lblShadaiBango As DataDynamics.ActiveReports.Label
    Friend WithEvents lblGendokiKatashiki As DataDynamics.ActiveReports.Label
    Friend WithEvents Label11 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label12 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblDateShaken As DataDynamics.ActiveReports.Label
    Friend WithEvents lblShonenToroku As DataDynamics.ActiveReports.Label
    Friend WithEvents Label14 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label15 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblDateToroku As DataDynamics.ActiveReports.Label
    Friend WithEvents LineTop As DataDynamics.ActiveReports.Line
    Friend WithEvents Line2 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line3 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line4 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line5 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line6 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line7 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line8 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line9 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line10 As DataDynamics.ActiveReports.Line
    Friend WithEvents lblMeisai As DataDynamics.ActiveReports.Label
    Friend WithEvents Label8 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label9 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label10 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label13 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label16 As DataDynamics.ActiveReports.Label
    Friend WithEvents Line11 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line12 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line13 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line14 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line15 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line16 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line17 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line18 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line19 As DataDynamics.ActiveReports.Line
    ''' <summary>
    ''' In ActiveReports a TextBox, unlike a Label, has a DataField property, so these controls can
    ''' take values from the report's data source as well as from code that sets their text.
    ''' </summary>
    Friend WithEvents txtNaiyo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtSuryo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtBuhinMoney As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTax As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtGijutsuMoney As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtShohiyoMoney As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Line20 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line21 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line22 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line23 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line24 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line25 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line26 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line27 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line28 As DataDynamics.ActiveReports.Line
    Friend WithEvents txtBuhinMoneyTotalView As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtGijutsuMoneyTotalView As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtShohiyoMoneyTotalView As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblFurikomiInfo As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTotalMoneyInfo As DataDynamics.ActiveReports.Label
    Friend WithEvents txtTotalMoneyView As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtShohizeiMoneyView As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblFooterTaxInfo As DataDynamics.ActiveReports.Label
    Friend WithEvents Line29 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line30 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line31 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line32 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line33 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line35 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line36 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line37 As DataDynamics.ActiveReports.Line
    Friend WithEvents lblTopRight2 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtHikazeiTotalView As DataDynamics.ActiveReports.TextBox

#Region "private変数"
    '2015.06.01 START
    'DBコネ追加
    ''' <summary>
    ''' DBコネ
    ''' </summary>
    Private Obj_m_cnn As OleDb.OleDbConnection
    '2015.06.01 END
    ' 行数のカウント用変数
    Dim ObjIntLineCnt As Integer

    ' 用紙のタイプ設定用変数[0:プレプリント用紙or1:白紙アラビア or 2:白紙タイ語](=ログインユーザのユーザ設定マスタの 請求書の用紙 のタイプ)
    Dim ObjIntPaperType As Integer

    '2015.08.12 START
    Private ObjRT_JishaJoho As DataDynamics.ActiveReports.RichTextBox()
    '2015.08.12 END
    Private ObjIntCntJishaLine As Integer

    ' 定数
    Private Const ObjCnDblOneMillimeter As Double = 0.03937

#End Region

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger treat this constructor as non-user code, so stepping
    ''' does not stop in it. The constructor adds no state of its own, so the private fields keep
    ''' their language defaults: both integer counters are 0 and the connection and rich text box
    ''' array are Nothing until other code assigns them. The millimetre constant is 0.03937 inch per
    ''' millimetre, so 10 mm times the factor gives 0.3937 inch.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Frees nothing of its own and passes the disposing flag to the base report unchanged. Whether
    ''' managed resources are released therefore depends only on how the base class handles that
    ''' flag.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

End Class
#End Region
