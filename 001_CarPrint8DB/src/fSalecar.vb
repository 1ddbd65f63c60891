' Designer-generated part of a Windows Forms form: the constructor builds the controls, Dispose
' releases the designer's component container before the base form's resources, and the fields
' hold the controls and menu items.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Web.HttpUtility
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class fSalecar
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナによって生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		' The base Form must be constructed before InitializeComponent creates controls and adds
		' them to it.
		MyBase.New()
		InitializeComponent()
	End Sub
	'フォームがコンポーネントをクリーンアップするために dispose をオーバーライドします。
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Disposing is False on the finalizer path, where managed objects such as the container
		' must not be touched.
		If Disposing Then
			' The container stays Nothing when the designer created no components needing it, so
			' it is checked first.
			If Not components Is Nothing Then
				components.Dispose()
			End If 
		End If
		' This runs on both paths, so the form's own resources are released even when there is no
		' container.
		MyBase.Dispose(Disposing)
	End Sub
	'Windows フォーム デザイナーで必要です。
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' WithEvents lets event handlers bind to these controls with Handles clauses.
    ''' </summary>
    Public WithEvents CmbTenkenboUmu As System.Windows.Forms.ComboBox
    Public WithEvents CmbSiyoKubun As System.Windows.Forms.ComboBox
    Public WithEvents txtShadaiBango As System.Windows.Forms.TextBox
    Public WithEvents txtNumber2 As System.Windows.Forms.TextBox
    Public WithEvents txtNumberKigo As System.Windows.Forms.TextBox
    Public WithEvents txtNumber1 As System.Windows.Forms.TextBox
    Public WithEvents txtJidoushaShtokuTaxkin As System.Windows.Forms.TextBox
    Public WithEvents txtKatashiki As System.Windows.Forms.TextBox
    Public WithEvents CmbHensokuki As System.Windows.Forms.ComboBox
    Public WithEvents txtSobihin As System.Windows.Forms.TextBox
    Public WithEvents txtDoor As System.Windows.Forms.TextBox
    Friend WithEvents mSetEtcShireCarMente As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mSetEtcCustomerCarMente As System.Windows.Forms.ToolStripMenuItem
#End Region
    Private ObjBlnCheck As Boolean
End Class
