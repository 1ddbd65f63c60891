' Holds the accessory form's constructor, its disposal logic and the arrays of per-row controls
' and saved strings, which start as Nothing until assigned.
Option Strict Off
Option Explicit On
Partial Friend Class fAccessories
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは、Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub
	'Form をオーバーライドしてコンポーネントの一覧をクリーンアップします。
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Owned components are released only on an explicit dispose, but the base form is always
		' disposed.
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Windows フォーム デザイナで必要です。
	Public WithEvents CmdExit As System.Windows.Forms.Button
#End Region
	'----- 1行あたりの 付属品明細CD用------
	Dim OldStr付属品明細CD(17) As String '付属品明細CD用理耐した直後の値
	''' <summary>
	''' Declaring (17) gives 18 slots, indices 0 to 17, and every row array here uses that same
	''' size, so one row index reaches each row's controls.
	''' </summary>
	Dim ObjLbl(17) As System.Windows.Forms.Label ' '行番号
	Dim ObjStrOldMeisaiCD(17) As String '付属品用理耐した直後の値
	Dim ObjtxtMeisaiCD(17) As System.Windows.Forms.TextBox '付属品明細CD
	Dim ObjtxtMeisaiNm(17) As System.Windows.Forms.TextBox  '付属品名
	Dim ObjtxtMeisaiPrice(17) As System.Windows.Forms.TextBox '単価
	Dim ObjtxtMeisaiSu(17) As System.Windows.Forms.TextBox '数量
	Dim ObjlblMeisaiTotal(17) As System.Windows.Forms.Label '合計金額
	Dim ObjCmdBtnSel(17) As System.Windows.Forms.Button 'コードゲッター
	Dim ObjCmdBtnDel(17) As System.Windows.Forms.Button 'ボタン

	'-----不足原価管理書用 用
	Dim ObjTxtBoxFusokuGenkaUnit(8) As System.Windows.Forms.TextBox  '原価
	''' <summary>
	''' Declaring (8) gives 9 slots, indices 0 to 8.
	''' </summary>
	Dim ObjStrFusokuGenkaKei(8) As String '不足原価計用
	Dim ObjTxtBoxFusokuGenkaUnitT(8) As System.Windows.Forms.TextBox  '原価
	Dim ObjStrFusokuGenkaKeiT(8) As String '不足原価計用
End Class
