' Partial designer class for a Windows Forms window that holds its child controls, spreadsheet
' header renderers and borders, combo-box option strings, and the state fields for mode,
' database-open tracking and SQL text. The constructor only calls InitializeComponent, and Dispose
' releases the designer component container before handing off to the base form.
Imports FarPoint.Win.Spread
Imports System.Runtime.InteropServices


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ComFrmDtOrderLine
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents CmbSelTxtFld As System.Windows.Forms.ComboBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents CnkNyukinSumiOmitt As System.Windows.Forms.CheckBox
    Friend WithEvents BtnHelp As System.Windows.Forms.Button

    Private ObjIntMinWidth As Integer       '最小幅
    Private ObjIntMinHeigt As Integer       '最小高さ
    ''' <summary>
    ''' Only the values 0 and 1 are documented for this mode switch, so any other value has no
    ''' stated meaning.
    ''' </summary>
    Private ObjIntMode As Integer           '0：通常モード、1：選択モード

    Private ObjblnMyDbOpen As Boolean       'DB Open チェック用

    ''' <summary>
    ''' Unlike the separate select, from, where and order-by fields below, this one holds the select
    ''' and from parts together.
    ''' </summary>
    Private ObjNowSqlString As String       'DataHsita保存用　選択部　Fromも含
    Private ObjNowSqlStringSel As String    'DataHsita保存用　選択部
    Private ObjNowSqlStringFrm As String    'DataHsita保存用　From
    Private ObjNowSqlStringWhr As String    'DataHsita保存用  Where
    Private ObjNowSqlStringOdr As String    'DataHsita保存用　Order By

    Private ObjStrTargetDataMain As String      'Target Table
    Private ObjStrTargetDataMember As String    'Target Table(Member)
    Private ObjStrTargetDataNyukin As String    'Target Table(Nyukin)
    Private ObjStrTargetDataNyukinTbl As String 'Target Table(Nyukin)
    ''' <summary>
    ''' Declared as a constant, so the 27 main-data columns are fixed when the code is compiled.
    ''' </summary>
    Private Const ObjSpdColMax As Integer = 27  'MainDataのColumn数

    Private gc1 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer       'RadioButton用
    Private gc2 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer       'RadioButton用
    Private gc3 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer       'RadioButton用
    Private lBorder1 As FarPoint.Win.LineBorder
    Private lBorder2 As FarPoint.Win.LineBorder
    Private lBorder3 As FarPoint.Win.LineBorder

    'Combo用
    Private Const ObjCnCombo As String = "見積日,希望納期,受注日,売上日,入金完了日,見積書出力日,納品書出力日,請求書出力日"
    ''' <summary>
    ''' Both lists have eight comma-separated entries in the same order, so an entry's position in
    ''' one list selects the matching entry in the other; for example, the second label pairs with
    ''' DateNoki.
    ''' </summary>
    Private Const ObjCnComboFld As String = "DateEstimate,DateNoki,DateOrder,DateSaled,DateNyukinKanryo,DatePrintEstimate,DatePrintNohinsho,DatePrintSeikyusho"

    Private Const ObjCnCombo2 As String = "顧客住所,明細1行目,備考,社外秘備考"
    Private ObjCmbTbl2() As String

    'コンボボックスを配列に格納
    Private ObjCmbTbl() As String
    Private ObjCmbFldTbl() As String

    Private ObjintDateMode As Integer       '11.1.26                                   '日付切り替えスイッチ 0:見積日　1:納期　2:受注日　9:売上日
    Private ObjintModeAtena As Integer      '11.1.26                                   '日付切替スイッチ 0:出力日　1:顧客1 2:顧客2　3:顧客3

    Private ObjIntNowStaDayMode As Integer

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes base disposal run even if disposing the components throws, and the null
        ' check skips the case where no container was created.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
