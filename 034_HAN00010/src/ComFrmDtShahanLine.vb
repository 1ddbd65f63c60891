' Declares the controls and private fields of a Windows Forms window built around a FarPoint
' Spread sheet, twelve function-key buttons, three start/end text box pairs, selection text boxes
' and a save dialog. The class is partial, so these fields are shared with its other part, and
' each WithEvents field stays Nothing until that part creates it. Dispose releases the component
' container before the base form.
Option Strict Off
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ComFrmDtShahanLine
	Inherits System.Windows.Forms.Form

	'Windows フォーム デザイナで必要です。
	Private components As System.ComponentModel.IContainer

	''' <summary>
	''' Because it is declared WithEvents, any Handles clause in the class on this sheet view is
	''' attached when the field is assigned.
	''' </summary>
	Friend WithEvents FpSpread1_Sheet1 As FarPoint.Win.Spread.SheetView
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	''' <summary>
	''' The twelve buttons are separate WithEvents fields, from CmdFkey12 down to CmdFkey1, so each
	''' needs its own handler or Handles entry.
	''' </summary>
	Friend WithEvents CmdFkey12 As System.Windows.Forms.Button
	Friend WithEvents CmdFkey11 As System.Windows.Forms.Button
	Friend WithEvents CmdFkey10 As System.Windows.Forms.Button
	Friend WithEvents CmdFkey9 As System.Windows.Forms.Button
	Friend WithEvents CmdFkey8 As System.Windows.Forms.Button
	Friend WithEvents CmdFkey7 As System.Windows.Forms.Button
	Friend WithEvents CmdFkey6 As System.Windows.Forms.Button
	Friend WithEvents CmdFkey5 As System.Windows.Forms.Button
	Friend WithEvents CmdFkey4 As System.Windows.Forms.Button
	Friend WithEvents CmdFkey3 As System.Windows.Forms.Button
	Friend WithEvents CmdFkey2 As System.Windows.Forms.Button
	Friend WithEvents CmdFkey1 As System.Windows.Forms.Button
	''' <summary>
	''' Start and end text boxes come in three numbered pairs, each matched with an lblTilda label
	''' and an lblDate label of the same number.
	''' </summary>
	Friend WithEvents txtDateSta1 As System.Windows.Forms.TextBox
	Friend WithEvents lblShadaiNo As System.Windows.Forms.Label
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents lblDate1 As System.Windows.Forms.Label
	Friend WithEvents lblDate2 As System.Windows.Forms.Label
	Friend WithEvents lblDate3 As System.Windows.Forms.Label
	Friend WithEvents txtDateEnd1 As System.Windows.Forms.TextBox
	Friend WithEvents lblTilda1 As System.Windows.Forms.Label
	Friend WithEvents lblTilda2 As System.Windows.Forms.Label
	Friend WithEvents txtDateEnd2 As System.Windows.Forms.TextBox
	Friend WithEvents txtDateSta2 As System.Windows.Forms.TextBox
	Friend WithEvents lblTilda3 As System.Windows.Forms.Label
	Friend WithEvents txtDateEnd3 As System.Windows.Forms.TextBox
	Friend WithEvents txtDateSta3 As System.Windows.Forms.TextBox
	Friend WithEvents lblCarName As System.Windows.Forms.Label
	Friend WithEvents Label11 As System.Windows.Forms.Label
	Friend WithEvents txtSelString1 As System.Windows.Forms.TextBox
	Friend WithEvents txtSelString2 As System.Windows.Forms.TextBox
	Friend WithEvents txtSelString3 As System.Windows.Forms.TextBox
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents lblInfo As System.Windows.Forms.Label
	Friend WithEvents txtSelIndex As System.Windows.Forms.TextBox
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents txtNumPlate4N As System.Windows.Forms.TextBox
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents txtNumPlateR As System.Windows.Forms.TextBox
	Friend WithEvents lblTorokuNo As System.Windows.Forms.Label

	'---------------------------------------------------------------------------------------------------------------------
	'--- モジュール領域
	Private ObjIntMinWidth As Integer
	''' <summary>
	''' Until assigned, these fields hold zero, False or Nothing by the language's defaults.
	''' </summary>
	Private ObjIntMinHeigt As Integer
	Private ObjIntMode As Integer
	Private ObjblnMyDbOpen As Boolean
	Private ObjNowSqlString As String
	Private ObjStrWhere As String
	Private ObjBlnCloseAgterOpenMainform As Boolean
	Private ObjPubIntCtrl001 As Integer
	''' <summary>
	''' These renderers and the three line borders below are plain private fields, not WithEvents,
	''' and hold Nothing until created.
	''' </summary>
	Private gc1 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
	Private gc2 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
	Private gc3 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer

	Private lBorder1 As FarPoint.Win.LineBorder
	Private lBorder2 As FarPoint.Win.LineBorder
	Private lBorder3 As FarPoint.Win.LineBorder

	'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		' Finally makes MyBase.Dispose run even if disposing the container throws.
		Try
			' The container is disposed only on an explicit Dispose call and only if it was
			' created; during finalization it is left alone.
			If disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub

End Class
