'********************************************************************************
'*　REPORT_NAME  ：見積書　納品書兼請求書　控え（標準マスタなし）
'*　CREATE_DATE  ：2021.05.22
'********************************************************************************
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class RptHANA4WP3
    Inherits DataDynamics.ActiveReports.ActiveReport3

    ''' <summary>
    ''' The three sections are declared WithEvents so that Handles clauses elsewhere in this partial
    ''' class can subscribe to their events.
    ''' </summary>
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
    ''' <summary>
    ''' These Friend controls can be reached from other code in the same assembly, unlike the three
    ''' Private section fields above.
    ''' </summary>
    Friend WithEvents lblMeisai As DataDynamics.ActiveReports.Label
    Friend WithEvents Label9 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label10 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label13 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label16 As DataDynamics.ActiveReports.Label
    Friend WithEvents Line13 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line14 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line16 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line17 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line18 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line19 As DataDynamics.ActiveReports.Line
    Friend WithEvents LinePH1 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line11 As DataDynamics.ActiveReports.Line
    Friend WithEvents lblBillTorokuNo As DataDynamics.ActiveReports.Label

    '本体とのやり取り用
    Private Obj_m_cnn As OleDb.OleDbConnection

    'レポートキャプション部分用の変数
    Private ObjIntLineCnt As Integer
    ''' <summary>
    ''' These fields hold per-instance state, so each new report starts at the type defaults of 0,
    ''' False and Nothing.
    ''' </summary>
    Private ObjIntPaperType As Integer
    Private ObjBlnTopStirngUmu As Boolean
    Private ObjRT_JishaJoho() As DataDynamics.ActiveReports.RichTextBox 'リッチテキスト用の配列
    Private ObjIntCntJishaLine As Integer

    'ミリメートル
    Private Const ObjCnDblOneMillimeter As Double = 0.03937

    ''' <summary>
    ''' The attribute tells the debugger to step over the constructor, which only calls
    ''' InitializeComponent.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Dispose adds nothing of its own and passes the flag straight to the base report, so any
    ''' extra cleanup belongs before this call.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

End Class
