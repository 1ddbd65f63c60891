' Declares the main Windows Forms window as a designer-managed partial class: its menu strip and
' maintenance menu items, labels, panels and an F7 button, plus private state for the job mode,
' minimum form size, column byte limits, a furigana helper and values kept from a previous record.
' The constructor builds the controls, and the Dispose override releases the designer component
' container before the base form tears down its handle. Most fields here are only declared, so
' their values come from other parts of the class.
#Region "Option"
Option Explicit On             '変数の明示宣言を強制
Option Strict On               '曖昧なデータ型変換を厳しくする
#End Region

#Region "Import"
Imports CP8DB013.ClsComFClass
Imports CP8DB013.ClsComFunc
Imports CP8DB013.ClsComCONPub
Imports CP8DB013.ClsComSQLPub
Imports CP8DB013.ClsComVBFixedFormat
Imports CP8DB013.ClsComVBFixedstring
Imports CP8DB013.ClsComSNLMTI
Imports CP8DB013.ClsComIntLmt
Imports CP8DB013.MjConst
Imports CP8DB013.ClsComVBMenu      'MenuStrip.dllのインポート
Imports CP8DB013.ClsComVbScreenItem
Imports CP8DB013.ClsComVBKasanHizuke
Imports CP8DB013.ClsComMjIMEcontrol

Imports System.Windows.Forms
Imports System.Transactions
Imports CP8DB013.ClsTaxCom_Sapporo
#End Region

#Region "frm_Main"
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' The container is released only on an explicit Dispose (disposing is True, not a
            ' finalizer pass) and only if it was created; it stays Nothing when the form
            ' registered no non-visual components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form releases the window handle and its child controls, so this must run on
            ' every path, including the Finally after a failure above.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These menu items are Public WithEvents, so code outside the form can reach them and handlers
    ''' declared with Handles clauses attach automatically when a control is assigned.
    ''' </summary>
    Public WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Public WithEvents TSM_20 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents TSM_21RinkuunMnt As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents TSM_22HensokukiMnt As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents TSM_23SobihinMnt As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents TSM_24HaikiryoUnitMnt As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents TSM_25CarNameMnt As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents TSM_26CustomerMnt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel02 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents lblCustomerCdOwner As System.Windows.Forms.Label
    Friend WithEvents lblCustomerCdOperater As System.Windows.Forms.Label
    Public WithEvents mSetEtcCustomerCarMente As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mSetEtcShireCarMente As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Panel04 As System.Windows.Forms.Panel
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents BtnF7 As System.Windows.Forms.Button
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label

#Region "Shared-Data"
    ''' <summary>モード情報</summary>
    Private ObjIntJobMode As Integer

#End Region

#Region "Const-DATA"
    ''' <summary>
    ''' As Const values these are fixed at compile time and cannot be changed at run time, unlike
    ''' the minimum size fields below.
    ''' </summary>
    Private Const ObjIntOrgWidth As Integer = 800           '元のフォームの幅
    Private Const ObjIntOrgHeight As Integer = 600           '元のフォームの高さ

    ''' <summary>
    ''' Integer fields start at 0, so until the screen item sizes are read the form has no effective
    ''' minimum size.
    ''' </summary>
    Private IntMinWidth As Integer                'フォーム最小幅(ClsComScrItm.GetScreenItemSizeにてセット)
    Private IntMinHeigt As Integer                'フォーム最小高さ(ClsComScrItm.GetScreenItemSizeにてセット)

    ''' <summary>列の最大バイト数</summary>
    Private IntMaxDTL_NM As Integer
    Private IntMaxtxtDTL_KN As Integer
    Private IntMaxtxtSORT_ID As Integer
#End Region

#Region "メンバー変数"
    ''' <summary>
    ''' WithEvents lets this form handle the furigana helper's events through Handles clauses; the
    ''' field is Nothing until an instance is assigned, so no events arrive before that.
    ''' </summary>
    Private WithEvents clsTextBox1Furi As ClsComMjIMEcontrol.Furigana

    Private strFrmTitla As String

    'Add Start 2014/02/05
    '@prm・・・新規連番採番処理インパラ
    Private ObjintUpdAddNewAcc As Integer  '(0=処理なし　１＝新規　２＝更新時　３＝新規時元請先新規採番)
    ''' <summary>
    ''' ObjintUpdAddNewAcc starts at 0 (no processing) because Integer fields default to 0, and
    ''' ObjstrOldPOST_NO is Nothing until the previous record's postal code is stored.
    ''' </summary>
    Private ObjstrOldPOST_NO As String     '郵便番号前レコードデータ

    'Add Start 2015/08/10
    Private ObjBlnMenteAccount As Boolean               'Add 2015/08/10
    ''' <summary>
    ''' ObjBlnMenteAccount starts False and ObjStrBillKubunOLD starts Nothing, so code comparing
    ''' against the old value must allow for Nothing on first use.
    ''' </summary>
    Private ObjStrBillKubunOLD As String                'Add 2015/08/10

    'Add Start 2014/12/16
    Private ObjIntIdouMotoCarId As Integer              'Add 2014/12/16

    'Add Start 2015/03/24
    '写真情報（ファイル名）
    Private ObjStrIdoMotoPictureDir(5) As String        'Add 2015/03/24
    '写真情報（内部ファイル名）
    Private ObjStrIdoMotoPictureName(5) As String       'Add 2015/03/24
#End Region

    ''' <summary>
    ''' InitializeComponent creates and lays out every control declared above; any code that touches
    ''' those fields must run after this call, or the fields are still Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
#End Region
