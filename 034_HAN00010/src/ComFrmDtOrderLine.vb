' Declares the designer-managed controls and the private working state of a Windows Forms window
' built around a FarPoint Spread grid, with text boxes, combo boxes, check boxes and twelve
' function-key buttons for entering selection conditions. The constructor calls
' InitializeComponent, which creates the WithEvents controls, so it must run before any of them is
' used. The fields hold a query kept as a whole statement plus separate SELECT, FROM, WHERE and
' ORDER fragments, a mode value, a minimum window size, and comma-separated constants that pair
' date labels with field names.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Windows.Forms
Imports FarPoint.Win.Spread


Imports FarPoint.Win.Spread.CellType


Imports Microsoft.VisualBasic.Compatibility.VB6
Imports System.Runtime.InteropServices
Imports System.Drawing.Graphics
Imports System.Drawing.Printing
Imports JRO  'JROのReference追加が必要
Imports System.Management	'Managementを使う時に必要

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ComFrmDtOrderLine
	Inherits System.Windows.Forms.Form
    '/**************************************************************************************/
    '/*  プログラム名    ：ComFrmDtOrderLine.vb                                            */
    '/*  機能            ：日付指定フアイル                                                */
    '/**************************************************************************************/

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components is Nothing when the designer created no container-owned components, so
            ' the check avoids a null reference during disposal.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is still disposed even if disposing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets Handles clauses bind to these controls; each is Nothing until
    ''' InitializeComponent assigns it.
    ''' </summary>
    Friend WithEvents txtSelIndex As System.Windows.Forms.TextBox
    Friend WithEvents lblDataNo As System.Windows.Forms.Label
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents txtSelStringName As System.Windows.Forms.TextBox
    Friend WithEvents txtSelString2 As System.Windows.Forms.TextBox
    Friend WithEvents txtSelString1 As System.Windows.Forms.TextBox
    Friend WithEvents lblKokyakuName As System.Windows.Forms.Label
    Friend WithEvents lblShameiShashu As System.Windows.Forms.Label
    Friend WithEvents lblTilda1 As System.Windows.Forms.Label
    Friend WithEvents txtDateEnd1 As System.Windows.Forms.TextBox
    Friend WithEvents lblSelView As System.Windows.Forms.Label
    Friend WithEvents lblShadaiNo As System.Windows.Forms.Label
    Friend WithEvents txtDateSta1 As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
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
    ''' The grid and its sheet are separate WithEvents fields, so event handlers can be attached to
    ''' either one.
    ''' </summary>
    Friend WithEvents FpSpread1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpSpread1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents CmbSelDateType As System.Windows.Forms.ComboBox
    Friend WithEvents txtSelString4 As System.Windows.Forms.TextBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ChkPrintedOmit As System.Windows.Forms.CheckBox
    Friend WithEvents lblTorokuNo2 As System.Windows.Forms.Label
    Friend WithEvents txtNumPlate4N As System.Windows.Forms.TextBox
    Friend WithEvents lblTorokuNo3 As System.Windows.Forms.Label
    Friend WithEvents txtNumPlateR As System.Windows.Forms.TextBox
    Friend WithEvents lblTorokuNo1 As System.Windows.Forms.Label
    Friend WithEvents txtSelCustCd As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ChkFurikomiComent As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CmbSelTxtFld As System.Windows.Forms.ComboBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents CnkNyukinSumiOmitt As System.Windows.Forms.CheckBox
    Friend WithEvents BtnHelp As System.Windows.Forms.Button

    Private ObjIntMinWidth As Integer        'フォームのミニマム幅
    Private ObjIntMinHeigt As Integer        'フォームのミニマム高さ

    Private ObjIntMode As Integer            ''0：ノーマル
    '1：オーダーメイド
    '2：データコピー

    Private ObjblnMyDbOpen As Boolean

    ''' <summary>
    ''' Holds a whole statement, while the four fields below hold its clauses one by one; all five
    ''' start as Nothing.
    ''' </summary>
    Private ObjNowSqlString As String
    Private ObjNowSqlStringSel As String     'Select 分
    Private ObjNowSqlStringFrm As String     'From登録テーブル分
    Private ObjNowSqlStringWhr As String     'Where分
    Private ObjNowSqlStringOdr As String     'ORDER分
    Private ObjStrTargetDataMain As String
    Private ObjStrTargetDataMember As String
    Private ObjStrTargetDataNyukin As String
    Private ObjStrTargetDataNyukinTbl As String

    Private Const ObjSpdColMax As Integer = 27     'スプレッドカラムのMax
    ''' <summary>
    ''' Dim at class level declares Private fields; no value is given here, so these renderers and
    ''' borders stay Nothing until assigned.
    ''' </summary>
    Dim gc1 As GradientHeaderRenderer
    Dim gc2 As GradientHeaderRenderer
    Dim gc3 As GradientHeaderRenderer
    Dim lBorder1 As FarPoint.Win.LineBorder
    Dim lBorder2 As FarPoint.Win.LineBorder
    Dim lBorder3 As FarPoint.Win.LineBorder

    ''' <summary>
    ''' Display labels for the date-type choice; entries correspond by position with ObjCnComboFld,
    ''' so 受注日, the third label, matches DateOrder, the third field name.
    ''' </summary>
    Private Const ObjCnCombo As String = _
"見積日,希望納期,受注日,売上日,入金完了日,見積書出力日,納品書出力日,請求書出力日"            'コンボデータ
    ''' <summary>
    ''' Must keep the same count and order as ObjCnCombo, eight entries each, or a label would pair
    ''' with the wrong field.
    ''' </summary>
    Private Const ObjCnComboFld As String = _
"DateEstimate,DateNoki,DateOrder,DateSaled,DateNyukinKanryo,DatePrintEstimate,DatePrintNohinsho,DatePrintSeikyusho"            'コンボデータフィールド

    Private ObjCmbTbl2() As String
    ''' <summary>
    ''' Four comma-separated labels; unlike ObjCnCombo, no field-name constant paired with it is
    ''' declared here.
    ''' </summary>
    Private Const ObjCnCombo2 As String = "顧客住所,明細1行目,備考,社外秘備考"            'コンボデータ

    ''' <summary>
    ''' Declared without bounds, so both arrays are Nothing until they are assigned or sized.
    ''' </summary>
    Private ObjCmbTbl() As String
    Private ObjCmbFldTbl() As String

    Private ObjintDateMode As Integer    ''日付プロパティ
    Private ObjintModeAtena As Integer   '宛名マーカーの種類

    Private ObjIntNowStaDayMode As Integer        '日付が指定されていた場合の当日以前、以降等のコード

End Class
