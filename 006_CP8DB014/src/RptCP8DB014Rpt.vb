' Partial ActiveReports 3 report class holding the designer-side declarations: page header, detail
' and page footer sections, text boxes for purchase-side and sale-side fields, a report info
' control and a label. It also keeps report-level state shared across the class: an OLE DB
' connection, record and page counters, a fixed rows-per-form limit and flags that steer printing.
' Sections and controls are declared WithEvents, so event handlers in this class can bind to them
' with Handles clauses.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class RptCP8DB014Rpt
	Inherits DataDynamics.ActiveReports.ActiveReport3

#Region "Windows フォーム デザイナで生成されたコード "

	'ActiveReport は Dispose をオーバーライドして、コンポーネント一覧をクリーンアップします。
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		' Adds nothing of its own and passes the disposing flag straight to the ActiveReport3
		' base, which does the component cleanup; the connection field below is not touched here.
		MyBase.Dispose(disposing)
	End Sub

	Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
	Private WithEvents Detail As DataDynamics.ActiveReports.Detail
	Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
	''' <summary>
	''' Friend scope lets other code in the same assembly read or set these controls directly, not
	''' only this report's own handlers.
	''' </summary>
	Friend WithEvents txtBoughtTelNoS As DataDynamics.ActiveReports.TextBox
	Friend WithEvents txtBoughtTel_InSideNoS As DataDynamics.ActiveReports.TextBox
	Friend WithEvents txtBoughtTel_CellNoS As DataDynamics.ActiveReports.TextBox
	Friend WithEvents txtBoughtTel_FaxNoS As DataDynamics.ActiveReports.TextBox
	Friend WithEvents txtBoughtKindOfWorkS As DataDynamics.ActiveReports.TextBox
	Friend WithEvents txtBoughtAgeS As DataDynamics.ActiveReports.TextBox
	Friend WithEvents txtSaledDateS As DataDynamics.ActiveReports.TextBox
	Friend WithEvents txtSaledKbnS As DataDynamics.ActiveReports.TextBox
	Friend WithEvents txtSaledPriceS As DataDynamics.ActiveReports.TextBox
	Friend WithEvents txtSaledCustomerCdS As DataDynamics.ActiveReports.TextBox
	Friend WithEvents txtSaledKbnCustomerS As DataDynamics.ActiveReports.TextBox
	Friend WithEvents txtSaledCutomerNameS As DataDynamics.ActiveReports.TextBox
	Friend WithEvents txtSaledCustomerGroupNameS As DataDynamics.ActiveReports.TextBox
	Friend WithEvents txtSaledCustomerStaffNameS As DataDynamics.ActiveReports.TextBox
	Friend WithEvents txtSaledPostNoS As DataDynamics.ActiveReports.TextBox
	Friend WithEvents txtSaledPrefNameS As DataDynamics.ActiveReports.TextBox
	Friend WithEvents txtSaledCityNameS As DataDynamics.ActiveReports.TextBox
	Friend WithEvents txtSaledChoikiNameS As DataDynamics.ActiveReports.TextBox
	Friend WithEvents txtSaledBanchiS As DataDynamics.ActiveReports.TextBox
	Friend WithEvents txtSaledBuillNameS As DataDynamics.ActiveReports.TextBox
	Friend WithEvents txtSaledRoomNoS As DataDynamics.ActiveReports.TextBox
	Friend WithEvents txtSaledTelNoS As DataDynamics.ActiveReports.TextBox
	Friend WithEvents txtSaledTel_InSideNoS As DataDynamics.ActiveReports.TextBox
	Friend WithEvents txtSaledTel_CellNoS As DataDynamics.ActiveReports.TextBox
	Friend WithEvents txtSaledTel_FaxNoS As DataDynamics.ActiveReports.TextBox
	Friend WithEvents txtIdKey As DataDynamics.ActiveReports.TextBox
	Friend WithEvents txtBoughtBuillNameS As DataDynamics.ActiveReports.TextBox
	''' <summary>
	''' ReportInfo is the ActiveReports control that renders run-time report information such as
	''' page numbers.
	''' </summary>
	Friend WithEvents ReportInfo As DataDynamics.ActiveReports.ReportInfo
	Friend WithEvents lblInfo As DataDynamics.ActiveReports.Label
#End Region

	''' <summary>
	''' Declared at class level so one connection instance can be reused across the report's event
	''' handlers.
	''' </summary>
	Dim Obj_m_cnn As System.Data.OleDb.OleDbConnection
	Dim ObjblnTopStringUmu As Boolean             'トップの文字列の有無
	''' <summary>
	''' Declared As Long, a 64-bit integer in VB.NET, so record and page counts cannot overflow at
	''' realistic report sizes.
	''' </summary>
	Dim m_RecCnt As Long            'レコード数
	Dim m_Pages As Long             'レポートの頁数
	Const CnIntMaxLine As Integer = 10             '１帳票あたりの最大行

	Dim ObjBlnDetailPrint As Boolean             '印字するかを示すフラグをコントロールする Detail_format 用
End Class
