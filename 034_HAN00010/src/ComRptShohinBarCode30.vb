' Declares the designer-side half of a barcode report built on ActiveReports3: its page and group
' sections, one barcode control, a sort-ID text box and a run of bar-data text boxes, plus a
' connection field and control arrays used by the class's other part. WithEvents on every control
' lets methods in the other partial part handle their events with Handles clauses. Option Strict
' Off permits late binding and implicit narrowing conversions throughout this part.
Option Strict Off
Option Explicit On

Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ComRptShohinBarCode30
	Inherits DataDynamics.ActiveReports.ActiveReport3

	''' <summary>
	''' Sections are Private, so their event handlers must live inside this class.
	''' </summary>
	Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
	Private WithEvents Detail As DataDynamics.ActiveReports.Detail
	Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
	''' <summary>
	''' Friend makes these controls reachable from any code in the same assembly, not only this
	''' class.
	''' </summary>
	Friend WithEvents txtBarData14 As DataDynamics.ActiveReports.TextBox
	Friend WithEvents txtBarData15 As DataDynamics.ActiveReports.TextBox
	Friend WithEvents txtBarData16 As DataDynamics.ActiveReports.TextBox
	Friend WithEvents TextBox16 As DataDynamics.ActiveReports.TextBox
	Friend WithEvents txtBarData17 As DataDynamics.ActiveReports.TextBox
	Friend WithEvents txtBarData18 As DataDynamics.ActiveReports.TextBox
	Friend WithEvents txtBarData19 As DataDynamics.ActiveReports.TextBox
	Friend WithEvents txtBarData20 As DataDynamics.ActiveReports.TextBox
	Friend WithEvents txtBarData21 As DataDynamics.ActiveReports.TextBox
	Friend WithEvents txtBarData22 As DataDynamics.ActiveReports.TextBox
	Friend WithEvents txtBarData23 As DataDynamics.ActiveReports.TextBox
	Friend WithEvents txtBarData24 As DataDynamics.ActiveReports.TextBox
	Friend WithEvents txtBarData25 As DataDynamics.ActiveReports.TextBox
	Friend WithEvents txtBarData26 As DataDynamics.ActiveReports.TextBox
	Friend WithEvents txtBarData27 As DataDynamics.ActiveReports.TextBox
	Friend WithEvents txtBarData28 As DataDynamics.ActiveReports.TextBox
	Friend WithEvents txtBarData29 As DataDynamics.ActiveReports.TextBox
	Friend WithEvents txtBarData30 As DataDynamics.ActiveReports.TextBox
	Friend WithEvents Barcode1 As DataDynamics.ActiveReports.Barcode
	Friend WithEvents txtSortID As DataDynamics.ActiveReports.TextBox
	Friend WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
	Friend WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter

	'==============================================================================
	'	マスタへのアクセス
	'==============================================================================
	Private Objm_cnn As System.Data.OleDb.OleDbConnection

	'==============================================================================
	'	有効評価版有版数ごとのコントロール名にて使用する部品コード
	'==============================================================================
	Private ObjBarCodeCtrl() As DataDynamics.ActiveReports.Barcode
	''' <summary>
	''' These arrays are declared without bounds, so they stay Nothing until sized with ReDim or
	''' assigned, and indexing them earlier throws NullReferenceException.
	''' </summary>
	Private ObjTxtBarData() As DataDynamics.ActiveReports.TextBox
	Private ObjlabelHyoukabanInfo() As DataDynamics.ActiveReports.Label
	Private ObjStrTbl() As String
	Private Obj_m_cnn As System.Data.OleDb.OleDbConnection

	''' <summary>
	''' Forwards straight to the base report's Dispose; this override releases nothing else itself.
	''' </summary>
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		MyBase.Dispose(disposing)
	End Sub

End Class
