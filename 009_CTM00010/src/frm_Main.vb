' Declares part of a Windows Forms form class. The constructor builds the controls through
' InitializeComponent, and Dispose releases the designer's component container before handing off
' to the base form. The WithEvents fields hold labels, text boxes, combo boxes and tool strip menu
' items, so event handlers elsewhere in the class can bind to them with Handles clauses. The
' private fields at the end keep screen state: a minimum size, an entry mode, values saved before
' an edit, and arrays that group check boxes, labels and text boxes. Option Strict Off permits
' late binding and implicit narrowing conversions throughout the class.
Option Strict Off
Option Explicit On

Imports JRO
Imports FarPoint.Win.Spread

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run before any other code touches the WithEvents fields, because
    ''' until then they are Nothing. DebuggerNonUserCode makes the debugger step over this
    ''' constructor.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally guarantees that MyBase.Dispose runs even when disposing the container
        ' throws, so the form's own resources are still released.
        Try
            ' When disposing is False the call comes from finalization, and other managed objects
            ' must not be touched then. The container is Nothing when the designer added no
            ' components that need it, so the check avoids a null reference.
            If disposing AndAlso components IsNot Nothing Then
                ' Disposing the container disposes every component registered in it. Controls
                ' placed on the form are released through the base call instead.
                components.Dispose()
            End If
        Finally
            ' The base Form disposal tears down the window handle and the child controls held in
            ' the Controls collection.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these as WithEvents means that assigning a new instance to a field moves any
    ''' Handles-clause subscriptions from the old object to the new one. Friend scope lets other
    ''' code in the same assembly reach the controls directly.
    ''' </summary>
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtE_Mail2 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtWorkCompany As System.Windows.Forms.TextBox
    Friend WithEvents lblSHITEI_RPT1 As System.Windows.Forms.Label
    Friend WithEvents CmbKbnTraide As System.Windows.Forms.ComboBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents txtKeiriCd As System.Windows.Forms.TextBox
    Friend WithEvents lblKeiriCd As System.Windows.Forms.Label
    Friend WithEvents txtDeleteFlg As System.Windows.Forms.TextBox
    Friend WithEvents txtCityCd As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtCustomerStaffName As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtCustomerBD As System.Windows.Forms.TextBox
    Friend WithEvents CmbKbnCustomer As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtTel_InSideNo As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtTel_CellNo As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtE_MailCell1 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents CmbE_MailKbn As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents CmbE_MailCellKbn As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtWorkTel As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtWorkPlace As System.Windows.Forms.TextBox
    Friend WithEvents CmbAtenaKbn1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblAtenaOutKbn As System.Windows.Forms.Label
    Friend WithEvents lblAtenaOutKbn1 As System.Windows.Forms.Label
    Friend WithEvents lblAtenaOutKbn2 As System.Windows.Forms.Label
    Friend WithEvents CmbAtenaNenga As System.Windows.Forms.ComboBox
    Friend WithEvents lblAtenaOutKbn3 As System.Windows.Forms.Label
    Friend WithEvents CmbAtenaShochu As System.Windows.Forms.ComboBox
    Friend WithEvents lblAtenaOutKbn4 As System.Windows.Forms.Label
    Friend WithEvents CmbAtenaEvent As System.Windows.Forms.ComboBox
    Friend WithEvents lblSeikyuKbn As System.Windows.Forms.Label
    Friend WithEvents CmbBillKubun As System.Windows.Forms.ComboBox
    Friend WithEvents lblBillingNameALL As System.Windows.Forms.Label
    Friend WithEvents txtDateEnd03 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The tool strip menu item fields follow the same WithEvents pattern, so a Click handler
    ''' declared with Handles on one of these names fires only after the field has been assigned.
    ''' </summary>
    Friend WithEvents TSM_22CityCdChange As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM_23Inport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM_23InportTextCustomeer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM_23InportTextCustomeerHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM_24CheckBillKubun As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblBillKubun2Nm As System.Windows.Forms.Label
    Friend WithEvents TSM_13CustomerMap As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' These three declarations use bare type names, unlike the fully qualified ones above. They
    ''' compile only because System.Windows.Forms is imported at project level, since this file
    ''' imports neither namespace.
    ''' </summary>
    Friend WithEvents lblBillShimeDay As Label
    Friend WithEvents CmbBillShimeDay As ComboBox
    Friend WithEvents TSM_25SetInitailValue As ToolStripMenuItem

#Region "メンバー変数"
    ''' <summary>画面最小幅</summary>
    Private IntMinWidth As Integer
    ''' <summary>画面最小高さ</summary>
    Private IntMinHeigt As Integer
    ''' <summary>入力モード        1:新規,2:追加,9:その他</summary>
    Private ObjShtEntryMode As Short
    ''' <summary>テキスト入力時における最大文字長を設定。</summary>
    Private IntMaxDTL_NM As Integer
    ''' <summary>テキスト入力時における最大文字長を設定。</summary>
    Private IntMaxtxtDTL_KN As Integer
    ''' <summary>テキスト入力時における最大文字長を設定。</summary>
    Private IntMaxtxtSORT_ID As Integer
    ''' <summary>画面タイトル名格納</summary>
    Private strFrmTitla As String
    ''' <summary>更新時に切り分けるモード</summary>
    Private ObjintUpdAddNewAcc As Integer
    ''' <summary>編集中前のデータ記録</summary>
    Private ObjstrOldPOST_NO As String
    ''' <summary>画面ロード時、MDB開閉識別値</summary>
    Private ObjblnPostNoMdbMyOpen As Boolean
    ''' <summary>入力エリア区分</summary>
    Private ObjStrEntryAreaKbn As String
    ''' <summary>メンテナンス画面呼出：顧客</summary>
    Private ObjBlnMenteAccount As Boolean
    ''' <summary>請求区分_変更前退避用</summary>
    Private ObjStrBillKubunOLD As String
    ''' <summary>請求区分_変更不可 </summary>
    Private ObjIntCmbKbnCustomerOldIndex As Integer
    ''' <summary>その他チェック項目コントロール配列 </summary>
    Private ObjChkEtcFlg() As System.Windows.Forms.CheckBox
    ''' <summary>その他ラベル項目コントロール配列 </summary>
    Private ObjlbltxtDate() As System.Windows.Forms.Label
    ''' <summary>その他テキスト項目コントロール配列 </summary>
    Private ObjtxtDate() As System.Windows.Forms.TextBox

    ''' <summary>その他ラベル項目コントロール配列 </summary>
    Private ObjlblDateStaEnd() As System.Windows.Forms.Label
    ''' <summary>その他テキスト項目コントロール配列 </summary>
    Private ObjtxtDateSta() As System.Windows.Forms.TextBox
    ''' <summary>その他テキスト項目コントロール配列 </summary>
    Private ObjtxtDateEnd() As System.Windows.Forms.TextBox

    ''' <summary>請求締め日変更時退避場所</summary>
    Private ObjIntOldBillShimeDay As Integer

#End Region

End Class
