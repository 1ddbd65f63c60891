' Declares one part of a partial report class that derives from ActiveReports3. It holds the
' Friend WithEvents label controls that the report lays out, along with private fields for paging
' counts, requester header text, a database connection and a string array. The DesignerGenerated
' attribute marks this part of the class as designer output. Because the labels are Friend and
' WithEvents, any code in the same assembly can set them, and event handlers can attach to them
' through Handles clauses.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Rpt_EstAE02
    Inherits DataDynamics.ActiveReports.ActiveReport3

    ''' <summary>
    ''' Labels numbered 6 through 9 form three parallel sets (Nm, Su and Kin), one label per slot in
    ''' each set, and lblTokubetsuKinTotal closes the group. A new slot needs a matching label in
    ''' every set.
    ''' </summary>
    Friend WithEvents lblTokubetsuNm6 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTokubetsuNm7 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTokubetsuNm8 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTokubetsuNm9 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTokubetsuSu6 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTokubetsuSu7 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTokubetsuSu8 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTokubetsuSu9 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTokubetsuKin6 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTokubetsuKin7 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTokubetsuKin8 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTokubetsuKin9 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTokubetsuKinTotal As DataDynamics.ActiveReports.Label
    Friend WithEvents lblJidoshaZeiMonth As DataDynamics.ActiveReports.Label
    Friend WithEvents lblPrintDate As DataDynamics.ActiveReports.Label
    Friend WithEvents lblShinChuuKbn As DataDynamics.ActiveReports.Label
    Friend WithEvents lblName As DataDynamics.ActiveReports.Label
    Friend WithEvents lblPostNo As DataDynamics.ActiveReports.Label
    Friend WithEvents lblAdress As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTel As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFax As DataDynamics.ActiveReports.Label
    Friend WithEvents lblEstimateDay As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTaxKbn As DataDynamics.ActiveReports.Label
    Friend WithEvents lblOrderNo As DataDynamics.ActiveReports.Label
    Friend WithEvents lblUserTelFax As DataDynamics.ActiveReports.Label
    Friend WithEvents lblUserNmTopInfo As DataDynamics.ActiveReports.Label
    Friend WithEvents lblCarName As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKatashiki As DataDynamics.ActiveReports.Label
    Friend WithEvents lblDoor As DataDynamics.ActiveReports.Label
    Friend WithEvents lblHensokuki As DataDynamics.ActiveReports.Label
    Friend WithEvents lblGrade As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTorokuNo As DataDynamics.ActiveReports.Label
    Friend WithEvents lblShakenbi As DataDynamics.ActiveReports.Label
    Friend WithEvents lblNenshiki As DataDynamics.ActiveReports.Label
    Friend WithEvents lblHaikiryo As DataDynamics.ActiveReports.Label
    Friend WithEvents lblColor As DataDynamics.ActiveReports.Label
    Friend WithEvents lblSokoKyori As DataDynamics.ActiveReports.Label
    Friend WithEvents lblShadaiBango As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTenkenBo As DataDynamics.ActiveReports.Label
    Friend WithEvents lblShiyou As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTaxInfo As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuNm1 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblNebiki As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKazeitaishoRitsu As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuhinRitsu As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTokubetsuShiyouRitsu As DataDynamics.ActiveReports.Label
    Friend WithEvents lblHontaiYobi As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Four KazeiYobiN labels, numbered 1 to 4, are declared side by side. Like every label here,
    ''' each one stays Nothing until it is instantiated.
    ''' </summary>
    Friend WithEvents lblKazeiYobiN1 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKazeiYobiN2 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKazeiYobiN3 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKazeiYobiN4 As DataDynamics.ActiveReports.Label

#Region "変数宣言"
    ''' <summary>
    ''' Integer fields in this region start at zero and String fields start at Nothing until
    ''' something assigns them, so code that reads them must allow for those starting values.
    ''' </summary>
    Private intBrakePageCnt As Integer '印刷明細行数
    Private intNow_NEW_HASSO_NO As Integer '現在の発生№
    Private strIraiDantaiNm As String '依頼団体名（頭書き用）
    Private strIraiShozokuNm As String '依頼所属名（頭書き用）
    Private strIraiTantoNm As String '依頼担当者名（頭書き用）
    Private strHdIraiName As String '依頼団体名（頭書き用）
    Private IntTotalPages As Integer '全体ページ数
    Private IntBreakeCnts As Integer 'ブレークマスタ数
    Private intBreakeMeisaiPagesCnt As Integer '明細部分印刷数
    ''' <summary>
    ''' Because this is Const, the value 7 is fixed at compile time and cannot be changed while the
    ''' program runs. Changing the per-page limit means editing it here.
    ''' </summary>
    Private Const CnPageMaxLine As Integer = 7  '１ページ内一覧表示Max
    ''' <summary>
    ''' Holds an OleDbConnection reference, which is Nothing until assigned. Being Private, it can
    ''' be reached only from inside Rpt_EstAE02.
    ''' </summary>
    Private Obj_m_cnn As System.Data.OleDb.OleDbConnection
    ''' <summary>
    ''' The array is declared without bounds, so it is Nothing until ReDim or an assignment gives it
    ''' elements. Indexing it before then throws a NullReferenceException.
    ''' </summary>
    Private ObjstrTbl() As String
#End Region

End Class
