' Main Windows Forms window, split as a partial class, whose part here holds its field
' declarations and disposal logic. Dispose releases the designer's component container before
' handing off to the base form. The fields hold the form's minimum size, title, entry mode,
' text-length limits, the add/update error state, the previous postal code and billing values, and
' arrays of checkboxes, labels and date text boxes used in place of control arrays.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent is the only construction step, so any code that touches the controls
    ''' must run after it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False the call comes from finalization, so managed components are
            ' left alone; components can be Nothing if the designer created none.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is still disposed even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtDateEnd03 As System.Windows.Forms.TextBox
    Friend WithEvents TSM_22CityCdChange As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM_23Inport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM_23InportTextCustomeer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM_23InportTextCustomeerHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM_24CheckBillKubun As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblBillKubun2Nm As System.Windows.Forms.Label
    Friend WithEvents TSM_13CustomerMap As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblBillShimeDay As System.Windows.Forms.Label
    Friend WithEvents CmbBillShimeDay As System.Windows.Forms.ComboBox
    Friend WithEvents TSM_25SetInitailValue As System.Windows.Forms.ToolStripMenuItem

    Private IntMinWidth As Integer                  'フォームの最小幅
    Private IntMinHeigt As Integer                  'フォームの最小高さ

    Private ObjShtEntryMode As Short                 '明細表示かコード入力か

    Private IntMaxDTL_NM As Integer                 '明細表出力文字数
    Private IntMaxtxtDTL_KN As Integer              '明細表出力文字数
    Private IntMaxtxtSORT_ID As Integer             '並び順識別汎用入力文字数

#Region "クラスモジュール"

    ''#Init ユーザー指定の SJIS 文字列を全角大文字、半角カタカナ、半角数字に変換する
    Private WithEvents clsTextBox1Furi As ClsComMjIMEcontrol.Furigana
#End Region

    Private strFrmTitla As String       '画面タイトル


    Private ObjintUpdAddNewAcc As Integer   '新規/更新のエラー状態
                                            '0=追加/更新成功
                                            '3=チェックエラー


    Private ObjstrOldPOST_NO As String              '郵便番号変更時、住所及び税率表示用

    Private ObjblnPostNoMdbMyOpen As Boolean        '郵便番号用OPENフラグ

    '競合チェック用
    '入力エリア区分
    Private ObjStrEntryAreaKbn As String

    Private ObjBlnMenteAccount As Boolean
    Private ObjStrBillKubunOLD As String
    Private ObjIntCmbKbnCustomerOldIndex As Integer

#Region " チェックボックスのコントロール配列のシミュレート "

    '==============================================================================
    '　機能：Private変数定義
    '＜チェックボックス＞
    Private ObjChkEtcFlg() As System.Windows.Forms.CheckBox

    '＜日付ラベル＞
    Private ObjlbltxtDate() As System.Windows.Forms.Label

    '＜日付テキスト＞
    Private ObjtxtDate() As System.Windows.Forms.TextBox

    '＜開始日・終了日ラベル＞
    Private ObjlblDateStaEnd() As System.Windows.Forms.Label

    '＜開始日・終了日テキスト＞
    Private ObjtxtDateSta() As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Declared without a size, these arrays stay Nothing until assigned, so indexing any of them
    ''' before then throws NullReferenceException.
    ''' </summary>
    Private ObjtxtDateEnd() As System.Windows.Forms.TextBox


#End Region

    Private ObjIntOldBillShimeDay As Integer
End Class
