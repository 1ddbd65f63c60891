' Declares the controls and form-level state of the main Windows Forms screen as one part of the
' partial class frm_Main. Option Strict On rejects implicit narrowing conversions and late
' binding, and Option Explicit On requires every variable to be declared. Every control field is
' Friend WithEvents, so methods can bind to its events with Handles clauses. The private fields
' below the controls hold screen state such as minimum form size, column-width maxima, job mode,
' load-target selections and captions, and each starts at its type's default until code assigns
' it.
Option Strict On
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes each control reachable from any code in the same assembly. WithEvents means
    ''' assigning a new instance to the field moves any Handles bindings to that instance. Each
    ''' field is Nothing until an instance is assigned.
    ''' </summary>
    Friend WithEvents txtDeleteFlg As System.Windows.Forms.TextBox
    Friend WithEvents txtCityCd As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtCustomerStaffName As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtDateEstimate As System.Windows.Forms.TextBox
    Friend WithEvents txtTel_InSideNo As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtTel_CellNo As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents lblSeikyuKbn As System.Windows.Forms.Label
    Friend WithEvents lblBillingNameALL As System.Windows.Forms.Label
    Friend WithEvents lblBillingCd As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    ''' <summary>
    ''' The staff and branch combo boxes are declared next to each other, so code that changes one
    ''' selection can find the other by name.
    ''' </summary>
    Friend WithEvents CmbStaff As System.Windows.Forms.ComboBox
    Friend WithEvents lblBlanch As System.Windows.Forms.Label
    Friend WithEvents CmbBlanch As System.Windows.Forms.ComboBox
    Friend WithEvents txtCityName As System.Windows.Forms.TextBox
    Friend WithEvents lblSeikyuSakiMfCd As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mSetEtc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtOrderNo As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents CmdSetCarF6 As System.Windows.Forms.Button
    Friend WithEvents CmdGetCustomerMf As System.Windows.Forms.Button
    ''' <summary>
    ''' The totals area pairs each value label with a caption label of the same name plus the suffix
    ''' Label, and each amount has a Genka variant alongside it. Keep these pairs together when
    ''' adding or renaming totals.
    ''' </summary>
    Friend WithEvents lblTotalGijutsuLabel As System.Windows.Forms.Label
    Friend WithEvents CmdSetMeisaiF7 As System.Windows.Forms.Button
    Friend WithEvents lblTotalBuhinLabel As System.Windows.Forms.Label
    Friend WithEvents lblTotalSonotaLabel As System.Windows.Forms.Label
    Friend WithEvents lblTotalZeiHokenLabel As System.Windows.Forms.Label
    Friend WithEvents lblTotalZeiHokenGenkaLabel As System.Windows.Forms.Label
    Friend WithEvents lblTotalSonotaGenkaLabel As System.Windows.Forms.Label
    Friend WithEvents lblTotalBuhinGenkaLabel As System.Windows.Forms.Label
    Friend WithEvents lblTotalGijutsuGenkaLabel As System.Windows.Forms.Label
    Friend WithEvents lblTotalZeiHokenGenka As System.Windows.Forms.Label
    Friend WithEvents lblTotalZeiHoken As System.Windows.Forms.Label
    Friend WithEvents lblTotalGijutsu As System.Windows.Forms.Label
    Friend WithEvents lblTotalGijutsuGenka As System.Windows.Forms.Label
    Friend WithEvents lblTotalBuhin As System.Windows.Forms.Label
    Friend WithEvents lblTotalBuhinGenka As System.Windows.Forms.Label
    Friend WithEvents lblTotalSonota As System.Windows.Forms.Label
    Friend WithEvents lblTotalSonotaGenka As System.Windows.Forms.Label
    ''' <summary>
    ''' The tax totals follow the same pattern: non-taxable amount, tax amount, taxable amount and
    ''' grand total, with the Genka variants declared further down.
    ''' </summary>
    Friend WithEvents lblTotalHikazeiTaishoGaku As System.Windows.Forms.Label
    Friend WithEvents lblTotalTaxGaku As System.Windows.Forms.Label
    Friend WithEvents lblTotalKazeiTaishoGaku As System.Windows.Forms.Label
    Friend WithEvents lblTotalGokeiGaku As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents lblTotalHikazeiTaishoGakuLabel As System.Windows.Forms.Label
    Friend WithEvents lblTotalKazeiTaishoGakuLabel As System.Windows.Forms.Label
    Friend WithEvents lblTotalNebiki As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents lblTotalHikazeiTaishoGakuGenka As System.Windows.Forms.Label
    Friend WithEvents lblTotalKazeiTaishoGakuGenka As System.Windows.Forms.Label
    Friend WithEvents lblTotalHikazeiTaishoGakuGenkaLabel As System.Windows.Forms.Label
    Friend WithEvents lblTotalKazeiTaishoGakuGenkaLabel As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtDatePrintEstimate As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents txtDateSaled As System.Windows.Forms.TextBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents txtDateOrder As System.Windows.Forms.TextBox
    Friend WithEvents lblDateNyukinKanryo As System.Windows.Forms.Label
    Friend WithEvents txtDateNyukinKanryo As System.Windows.Forms.TextBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents txtDateNyukinYotei As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents txtDatePrintSeikyusho As System.Windows.Forms.TextBox
    Friend WithEvents lblTotalNyukinGaku As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    ''' <summary>
    ''' Two buttons carry the same F8 suffix in their names. Anything that maps the F8 key to a
    ''' button has to choose between them.
    ''' </summary>
    Friend WithEvents CmdSetNyukinF8 As System.Windows.Forms.Button
    Friend WithEvents CmdSetNebikiF8 As System.Windows.Forms.Button
    Friend WithEvents CmbNyukinKbn As System.Windows.Forms.ComboBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents mHelp As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Menu items whose names start with mLinkWS_ are grouped under the help menu item declared
    ''' just above them.
    ''' </summary>
    Friend WithEvents hSyriVanSight As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mLinkWS_SyriVanTop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mLinkWS_Supply As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mLinkWS_CaPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mLinkWS_Question As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mLinkWS_OnlineHelpCP8DBHAN As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmbReportType As System.Windows.Forms.ComboBox
    Friend WithEvents lblReportType As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents CmbMeisaiTankaShosu As System.Windows.Forms.ComboBox
    Friend WithEvents mPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mPrintBill2B As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mPrintNohinsho As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mSetPrint As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Print-settings menu items come in matching Hakushi and Senyou variants for each of the
    ''' estimate, bill and delivery-note forms.
    ''' </summary>
    Friend WithEvents mSetPrintShameiTeisaiEstimateSenyoyoushi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mSetPrintShameiTeisaiBillHakushi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mSetPrintShameiTeisaiBillSenyoyoushi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mLinkWS_HanKan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mSetPrintShameiTeisaiNohinHakushi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mSetPrintShameiTeisaiNohinSenyou As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmbHanbaiKbn As System.Windows.Forms.ComboBox
    Friend WithEvents lblHanbaiKbn As System.Windows.Forms.Label
    Friend WithEvents txtKbnCustomer As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents mPrintBill1B As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mPrintNohinsho1 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Each text box with the suffix OLD sits beside a date box of the same base name. This lets
    ''' code compare the current entry with a second stored value.
    ''' </summary>
    Friend WithEvents txtDateNyukinKanryoOLD As System.Windows.Forms.TextBox
    Friend WithEvents txtDateSaledOLD As System.Windows.Forms.TextBox
    Friend WithEvents txtDateOrderOLD As System.Windows.Forms.TextBox
    Friend WithEvents CmdBtnCtrlF5PostNo As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtDatePrintNohinsho As System.Windows.Forms.TextBox
    Friend WithEvents lblDemoInfo As System.Windows.Forms.Label
    Friend WithEvents txtBillKubunV As System.Windows.Forms.TextBox
    Friend WithEvents txtBillKubun As System.Windows.Forms.TextBox
    Friend WithEvents mSetHanKanGrp1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mSetHanKanGrp2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblMeisaiHeaderString As System.Windows.Forms.Label
    Friend WithEvents txtMeisaiHeaderString As System.Windows.Forms.TextBox
    Friend WithEvents txtBillKubun2YobiNum1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' This box follows the same OLD pairing as the three date boxes above, here for
    ''' txtDatePrintSeikyusho.
    ''' </summary>
    Friend WithEvents txtDatePrintSeikyushoOLD As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtDateNoki As System.Windows.Forms.TextBox
    Friend WithEvents mSetCustomerCar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblBillKubunV2 As System.Windows.Forms.Label
    ''' <summary>
    ''' The billing-side text boxes mirror the customer-side address and phone boxes under a Billing
    ''' prefix. A field added on one side usually needs a counterpart on the other.
    ''' </summary>
    Friend WithEvents txtBillingrKana As System.Windows.Forms.TextBox
    Friend WithEvents txtBillingName As System.Windows.Forms.TextBox
    Friend WithEvents txtBillingPostNo As System.Windows.Forms.TextBox
    Friend WithEvents txtBillingCityCd As System.Windows.Forms.TextBox
    Friend WithEvents txtBillingStaffName As System.Windows.Forms.TextBox
    Friend WithEvents txtBillingGroupName As System.Windows.Forms.TextBox
    Friend WithEvents txtBillingRoomNo As System.Windows.Forms.TextBox
    Friend WithEvents txtBillingBanchi As System.Windows.Forms.TextBox
    Friend WithEvents txtBillingBuillName As System.Windows.Forms.TextBox
    Friend WithEvents txtBillingChoikiName As System.Windows.Forms.TextBox
    Friend WithEvents txtBillingCityName As System.Windows.Forms.TextBox
    Friend WithEvents txtBillingPrefName As System.Windows.Forms.TextBox
    Friend WithEvents txtTel_FaxNo As System.Windows.Forms.TextBox
    Friend WithEvents txtBillingTel_InSideNo As System.Windows.Forms.TextBox
    Friend WithEvents txtBillingTel_CellNo As System.Windows.Forms.TextBox
    Friend WithEvents txtBillingTelNo As System.Windows.Forms.TextBox
    Friend WithEvents txtBillingKbnCustomerYobiNum2 As System.Windows.Forms.TextBox
    Friend WithEvents txtNyukinCnt As System.Windows.Forms.TextBox
    Friend WithEvents CmbUriageKbnNum3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtBillShimeDay As System.Windows.Forms.TextBox
    Friend WithEvents lblBillShimeDay As System.Windows.Forms.Label
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents BtnHelp As System.Windows.Forms.Button
    Friend WithEvents mPrintEstimate3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mPrintBill3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mPrintBill3B As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mPrintNohinsho3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmbKbnCustomer As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label

    ''' <summary>
    ''' IntMinWidth and IntMinHeigt hold 0 until assigned, so any resize check that uses them as a
    ''' floor has no effect before then.
    ''' </summary>
    Private IntMinWidth As Integer  '画面のデザインナーで最低サイズにした後で、初期化
    Private IntMinHeigt As Integer  '画面のデザインナーで最低サイズにした後で、初期化

    ''' <summary>
    ''' The three column-width maxima also start at 0, which leaves any width comparison against
    ''' them unbounded until they are set.
    ''' </summary>
    Private IntMaxDTL_NM As Integer 'SpreadのSORT名称 の列幅の最大幅
    Private IntMaxtxtDTL_KN As Integer 'SpreadのSORT規格 の列幅の最大幅
    Private IntMaxtxtSORT_ID As Integer 'SpreadのSORT名称 の列幅の最大幅

    ''' <summary>
    ''' This WithEvents field is Nothing until an instance of the Furigana type is assigned. Handles
    ''' clauses on its events take effect only from that assignment on.
    ''' </summary>
    Friend WithEvents clsTextBox1Furi As ClsComMjIMEcontrol.Furigana  'IME制御 関数

    '入金の過不足計算用にObjへ保存する。
    Private ObjstrFrmTitla As String        '点検売上画面のタイトル保持用

    ''' <summary>
    ''' As an Integer it starts at 0. Its comment ties it to running an action only once, so code
    ''' that resets it to 0 allows that action to run again.
    ''' </summary>
    Private ObjintUpdAddNewAcc As Integer   '登録可能後に行った数量=0は１度のみ起動とする為に使用

    ''' <summary>
    ''' This field starts as Nothing, so code that compares the old postal code must treat an
    ''' unassigned value as no previous code.
    ''' </summary>
    Private ObjstrOldPOST_NO As String      '登録/更新 / 削除時の旧郵便番号

    ''' <summary>
    ''' This field is an Integer with no range check here. The values 0 and 1 come from its comment,
    ''' and the next field's comment also mentions a value of 2.
    ''' </summary>
    Private ObjIntJobMode As Integer    '受注伝票修正画面に渡されたモード　0：通常起動　１：登録・更新直後
    ''' <summary>
    ''' A second copy is kept because, according to its comment, ObjIntJobMode can be overwritten.
    ''' Reading this field gives the value from before that overwrite.
    ''' </summary>
    Private ObjIntJobModeOriginal As Integer    'ObjIntJobMode = 2(更新した場合)上書きされる為に。
    Private ObjIntJobModeHAN00010 As Integer 'サブ画面起動時に担当者メニューSelectにより抽出条件を指定する為に参照する

    ''' <summary>
    ''' Despite the Int prefix, this field is a String and starts as Nothing.
    ''' </summary>
    Private ObjIntMyIniFile As String 'プロファイル(IniFile)の保存DrVEがCドライブかＤドライブか？によって異なるので
    ''' <summary>
    ''' A Boolean defaults to False, so print confirmation messages stay off until code sets this
    ''' field to True.
    ''' </summary>
    Private ObjBlnPrintMsg As Boolean  '印刷操作による確認メッセ－ジ表示する:True 表示しない:False

    'ジョブ名称 (CheckBox)は 0:無, 1:新規作成 , 2:見積変更 , 3:受注入力 , 4:受注変更 , 5:売上入力 , 6:売上変更 , 7:入金入力 , 8:入金変更
    Private Const ObjStrGroupJobName As String = "NASHI,新規作成,見積変更,受注入力,受注変更,売上入力,売上変更,入金入力,入金変更"
    ''' <summary>
    ''' This array is declared without bounds, so it is Nothing until assigned. The comma-separated
    ''' constant above holds nine names whose positions 0 to 8 match the job codes listed in its
    ''' comment.
    ''' </summary>
    Private ObjStrJobName() As String

    ''' <summary>
    ''' The three load-target fields are Strings that start as Nothing. Their comments say a blank
    ''' value means history, so code should treat Nothing and blank the same way here.
    ''' </summary>
    Private ObjStrTargetDataMain As String    '読み込み対象DB取引 (CheckBox) ALL '空白 = 履歴 , 1:基本, 2:受注, 3:売上, 4:入金
    Private ObjStrTargetDataMember As String  '読み込み対象DB取引 (CheckBox) ALL '空白 = 履歴 , 1:個人(自分), 2:部門(全員) 3:他部門(全員), 4:他支店(全員)
    Private ObjStrTargetDataNyukin As String '読み込み対象DB取引 (CheckBox) 1:締前入金, 2:未締入金込み

    ''' <summary>
    ''' The two F3 captions share the F3: prefix and differ only in the word after the colon, so F3
    ''' can show either caption.
    ''' </summary>
    Private Const ObjCnStrF3Nebiki As String = "F3:値引"
    Private Const ObjCnStrF3Shinki As String = "F3:新規"

    ''' <summary>
    ''' This is the only Public field shown, and it is paired by name with CmbKbnCustomer. It starts
    ''' at 0, which is also a valid SelectedIndex, so before it is assigned it cannot be told apart
    ''' from a stored first-item selection, unlike -1, which means no selection.
    ''' </summary>
    Public PubObjIntCmbKbnCustomerOldIndex As Integer

End Class
