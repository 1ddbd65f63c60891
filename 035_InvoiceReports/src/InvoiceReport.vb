' Declares a report's page header, detail and page footer sections, plus state kept while
' printing: an OLE DB connection, lines per page, paper type, company-info text boxes, and the
' previously printed order number and group break used to compare rows. The constructor only runs
' InitializeComponent, and disposal is passed to the base report.
Imports System.Data.OleDb

''' <summary>
''' 見   積   書
''' </summary>
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Partial Class InvoiceReport
    Inherits DataDynamics.ActiveReports.ActiveReport3

    ''' <summary>
    ''' WithEvents lets section event handlers attach through Handles clauses.
    ''' </summary>
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
    Friend WithEvents lblBillTorokuNo As DataDynamics.ActiveReports.Label

#Region "フィールド"
    'DB接続インスタンス
    Private Obj_m_cnn As OleDbConnection
#Region "帳票用データ"
    '1ページに印刷される明細行数
    Private ObjIntLineCnt As Integer
    '帳票タイプ
    Private ObjIntPaperType As Integer
    Private ObjBlnTopStirngUmu As Boolean
    '前回出力の見積番号（同一見積れ判定　旧）
    Private ObjStrPrintedOrderNoOld As String
    '前回出力のＧＨブレイク（同一グループれ判定　旧）
    Private ObjStrGH_BrakeOld As String
    '自社情報（リッチテキストボックス配列)
    Private ObjRT_JishaJoho() As DataDynamics.ActiveReports.RichTextBox
    '自社情報の行数
    Private ObjIntCntJishaLine As Integer
#End Region
#Region "定数"
    '1mm分の大きさ
    Private Const ObjCnDblOneMillimeter As Double = 0.03937
#End Region 'End of 定数

#End Region 'End of フィールド

    ''' <summary>
    ''' The debugger steps over this constructor.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

End Class
