Option Strict Off
Option Explicit On
Imports FarPoint.Win.Spread.CellType
Imports System.Data.SqlClient
Partial Public Class frm_Main
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナが生成したコード "
	
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			' False when called from a finalizer, where managed objects must not be touched.
			If Disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			' In Finally so the base form is still disposed even if disposing components throws.
			MyBase.Dispose(Disposing)
		End Try
	End Sub

	'Required by the Windows Form Designer
#End Region 
End Class
