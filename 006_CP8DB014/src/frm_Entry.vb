' Declares the designer side of a data-entry form: WithEvents text boxes, a label and menu items
' that handlers can bind to by name, design-time size constants, and private state for sizing,
' title text, job mode and earlier postal-code and customer-kind values. The constructor builds
' the controls, and Dispose releases the component container before the base form tears itself
' down.
Imports System.Data.SqlClient
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_Entry
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtGradeTypeBoughtName3 As System.Windows.Forms.TextBox
    Friend WithEvents txtColorBoushtNotes2 As System.Windows.Forms.TextBox
    Friend WithEvents txtSokoKyoriBoushtNotes5 As System.Windows.Forms.TextBox
    Friend WithEvents txtNumber1BoushtNotes8 As System.Windows.Forms.TextBox
    Friend WithEvents txtNumber2BoushtNotes9 As System.Windows.Forms.TextBox
    Friend WithEvents txtNumberKigoBoushtNotes7 As System.Windows.Forms.TextBox
    Friend WithEvents txtSobihinBoushtNotes10 As System.Windows.Forms.TextBox
    Friend WithEvents txtNenshiki_KatashikiEEBoushtNotes4 As System.Windows.Forms.TextBox
    Friend WithEvents txtKizuBoushtNotes11 As System.Windows.Forms.TextBox
    Friend WithEvents txtNotesBoushtNotes12 As System.Windows.Forms.TextBox
    Friend WithEvents txtSaledDate As System.Windows.Forms.TextBox
    Friend WithEvents txtSaledPrice As System.Windows.Forms.TextBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents mSetEtcKbtUkeKbn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mSetEtcKbtKakunin As ToolStripMenuItem
    Friend WithEvents mSetEtcKbtDasKbn As ToolStripMenuItem
    Friend WithEvents ヘルプHToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents オンラインヘルプHToolStripMenuItem As ToolStripMenuItem

    '*** 最小サイズのデザイン時の画面サイズを退避
    Const ObjIntOrgWidth As Integer = 800   ' 800 
    Const ObjIntOrgHeight As Integer = 600  ' 600 

    ' 最小サイズ
    Dim IntMinWidth, IntMinHeigt As Integer

    Dim IntMaxDTL_NM As Integer
    Dim IntMaxtxtDTL_KN As Integer
    Dim IntMaxtxtSORT_ID As Integer

    Dim strFrmTitla As String  '会社Key＋会社名を格納

    Dim ObjintUpdAddNewAcc As Integer         '更新・新規追加行行番号
    Dim ObjIntJobMode As Integer

    Dim ObjStrBoughtPostNoOld As String
    Dim ObjStrSaledPostNoOld As String
    Dim ObjIntCmbBoughtCustomerKbnOld As Integer
    Dim ObjIntCmbSaledCustomerKbnOld As Integer

    Dim OjbStrOldControlName As String

    ''' <summary>
    ''' WithEvents fields stay Nothing until InitializeComponent assigns them, so New must run it
    ''' before any control is touched.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the container throws, so the
        ' form's own handle is still released.
        Try
            ' The container is freed only on an explicit Dispose (disposing True), and the Nothing
            ' check covers a form whose container was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
