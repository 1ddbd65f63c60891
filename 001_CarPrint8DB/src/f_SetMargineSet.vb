' Declares a Windows Forms dialog made of numbered text boxes, radio-button pairs in group boxes,
' a combo box, labels and buttons, plus a few working fields. The constructor builds the controls
' and Dispose releases them. The control fields are WithEvents, so event handlers attach to them
' by name, and the Public ones can also be read and set from outside the form.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class f_SetMargineSet
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' These text boxes are Public, while the controls declared from here down are Friend, so only
    ''' the earlier ones are reachable from outside the assembly.
    ''' </summary>
    Public WithEvents txtMargineSet_14 As System.Windows.Forms.TextBox
    Public WithEvents txtMargineSet_13 As System.Windows.Forms.TextBox
    Public WithEvents txtGradeWidth16 As System.Windows.Forms.TextBox
    Public WithEvents txtMargineSet_12 As System.Windows.Forms.TextBox
    Public WithEvents txtMargineSet_11 As System.Windows.Forms.TextBox
    Public WithEvents txtMargineSet_10 As System.Windows.Forms.TextBox
    Public WithEvents txtMargineSet_09 As System.Windows.Forms.TextBox
    Public WithEvents txtMargineSet_08 As System.Windows.Forms.TextBox
    Public WithEvents txtMargineSet_07 As System.Windows.Forms.TextBox
    Public WithEvents txtMargineSet_06 As System.Windows.Forms.TextBox
    Friend WithEvents Rbtn_EstJunbiCashFalse0 As System.Windows.Forms.RadioButton
    Friend WithEvents Rbtn_EstJunbiCashTrue1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txt27 As System.Windows.Forms.TextBox
    Friend WithEvents CmbShinChuKbnNm As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txt28 As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents GrpOrderRptType As System.Windows.Forms.GroupBox
    Friend WithEvents RbtnOrderRptType2 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnOrderRptType1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txt29 As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents BtnOrderRptType2 As System.Windows.Forms.Button
    Friend WithEvents BtnOrderRptType1 As System.Windows.Forms.Button
    Friend WithEvents GrpZeroYenOutForm As System.Windows.Forms.GroupBox
    Friend WithEvents RbtnZeroYenOutForm2Zero As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnZeroYenOutForm1Space As System.Windows.Forms.RadioButton
    Friend WithEvents txt30 As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents GrpInvoiceNoCarOrderRpt As System.Windows.Forms.GroupBox
    Friend WithEvents txt31 As System.Windows.Forms.TextBox
    Friend WithEvents Rbtn0ZeroYenOutForm As System.Windows.Forms.RadioButton
    Friend WithEvents Rbtn1ZeroYenOutForm As System.Windows.Forms.RadioButton
    Friend WithEvents Label37 As System.Windows.Forms.Label

#Region "定数定義"
    ''' <summary>
    ''' Declared without a size, so the array is Nothing until it is assigned, and indexing it
    ''' before then throws.
    ''' </summary>
    Dim ObjTextBoxWork() As System.Windows.Forms.TextBox
    Const ObjCnTextMax As Integer = 31
#End Region
#Region "変数定義"
    ''' <summary>
    ''' Both fields start at 0 and keep that value until assigned.
    ''' </summary>
    Dim ObjIntMinWidth As Integer
    Dim ObjIntMinHeight As Integer
#End Region

    ''' <summary>
    ''' InitializeComponent must run first, because every control field stays Nothing until it does
    ''' and any handler touching one would fail.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is False when this runs from finalization, where managed components must not
        ' be touched, and components can be Nothing when the form holds no component that needs
        ' it.
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in both cases so the form's own resources are released.
        MyBase.Dispose(Disposing)
    End Sub
End Class
