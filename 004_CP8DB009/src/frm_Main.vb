' Holds the main form's designer-side members: menu items and a furigana helper in WithEvents
' fields, plain fields for form state, a constructor that builds the controls, and disposal of
' designer-owned components.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these are WithEvents fields, assigning a new menu item to one moves its
    ''' Handles-clause handlers onto the new object.
    ''' </summary>
    Friend WithEvents TSM_11Hanbairireki As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM_20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM_21RinkuunMnt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM_22HensokukiMnt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM_23SobihinMnt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM_24HaikiryoUnitMnt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM_25CarNameMnt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM_26CustomerMnt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM_27InportTextData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM_27_1InportCustCarText As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM_27_2InportCustCarTextOnLineHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM_28SalePriceConvert As System.Windows.Forms.ToolStripMenuItem

    Dim ObjIntMinWidth As Integer           '最小サイズ（幅）
    Dim ObjIntMinHeight As Integer          '最小サイズ（高さ）
    Dim IntMaxDTL_NM As Integer             'テキスト最大文字数
    Dim IntMaxtxtDTL_KN As Integer          'テキスト最大文字数  販売移送用ID
    Dim IntMaxtxtSORT_ID As Integer         'テキスト最大文字数  ソート用コード

    Friend WithEvents clsTextBox1Furi As ClsComMjIMEcontrol.Furigana       'TextBoxに対し，ふりがな機能追加
    Dim strFrmTitla As String               'タイトル

    Dim ObjintUpdAddNewAcc As Integer       '顧客更新後に新アカウントの所有者・使用者を更新する

    Dim ObjstrOldPOST_NO As String          'Prev値郵便番号

    Dim ObjBlnMenteAccount As Boolean       '所有者・使用者色変更のためのメンテ判定

    Dim ObjStrBillKubunOLD As String    'Prev値請求区分

    Dim ObjIntIdouMotoCarId As Integer      '異動元ID
    ''' <summary>
    ''' An upper bound of 5 gives each of these two arrays six entries, indices 0 through 5.
    ''' </summary>
    Dim ObjStrIdoMotoPictureDir(5) As String    '異動元写真フォルダ
    Dim ObjStrIdoMotoPictureName(5) As String   '異動元写真ファイル

    Dim ObjBlnViewOnly As Boolean       '参照のみフラグ
    Dim ObjIntIniKey As Integer

    ''' <summary>
    ''' InitializeComponent must run first, because until then the WithEvents fields are Nothing and
    ''' have no handlers attached.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block lets the base form release its handle and controls even if disposing
        ' the components throws.
        Try
            ' When disposing is False the call comes from the finalizer, so other managed objects
            ' are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
