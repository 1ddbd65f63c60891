Option Strict On
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class fAccessories
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "

	'Windows フォーム デザイナで必要です。
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip

#End Region

	'オブジェクト明細枠キャンセルボタン数、固定パーツオブジェクト数
	Private Const ObjCnMaxTbl As Integer = 17

	'付属品明細ＣＤ
	'不足分原価
	''' <summary>
	''' As a Boolean field, this starts as False until code sets it.
	''' </summary>
	Private ObjBlnCheck As Boolean
End Class
