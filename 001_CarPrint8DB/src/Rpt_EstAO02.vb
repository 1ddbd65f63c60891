' Declares the design-time layer of an ActiveReports 3 report class that is split across partial
' files and marked as designer-generated. It holds a set of label controls plus private state for
' page-break tracking and data access. The labels are Friend, so other code in the same assembly
' can set them. None of the fields is initialised here, so the other parts of the class must
' assign the connection, the table array and the counters before the report relies on them.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Rpt_EstAO02
    Inherits DataDynamics.ActiveReports.ActiveReport3

    ''' <summary>
    ''' Each label is declared WithEvents, so methods in other parts of this partial class can bind
    ''' to its events through Handles clauses. Being Friend, any code in the assembly can also write
    ''' to these labels directly.
    ''' </summary>
    Friend WithEvents lblShitadoriCarName As DataDynamics.ActiveReports.Label
    Friend WithEvents lblHikazeiYobiNm1 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblHikazeiYobiNm2 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblHikazeiYobiNm3 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblHikazeiYobiNm4 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKappuShokai As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKappuNikaime As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKappuBonusJi As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKappuBank As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKappuKikan As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKappuKaisu As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKappuKaisuB As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKappuPayDay As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKappuTotalKaisu As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKappuBonusMonth As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKappuGankinR As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKappuTesuryo As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKazeiTax As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' These numbered name, quantity and amount labels continue a series from 6 to 9, each suffix
    ''' forming one row across the three groups. The total label sits outside the numbered range.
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
    Friend WithEvents lblUserName1 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblUserName2 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblShinChuuKbn As DataDynamics.ActiveReports.Label
    Friend WithEvents lblName As DataDynamics.ActiveReports.Label
    Friend WithEvents lblAdress As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTel As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKiboNokiDay1 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTaxKbn As DataDynamics.ActiveReports.Label
    Friend WithEvents lblOrderNo As DataDynamics.ActiveReports.Label
    Friend WithEvents lblUserAdress1 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblUserTelFax As DataDynamics.ActiveReports.Label
    Friend WithEvents lblCarName As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKatashiki As DataDynamics.ActiveReports.Label
    Friend WithEvents lblDoor As DataDynamics.ActiveReports.Label
    Friend WithEvents lblHensokuki As DataDynamics.ActiveReports.Label
    Friend WithEvents lblGrade As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTorokuNo As DataDynamics.ActiveReports.Label
    Friend WithEvents lblShakenbi1 As DataDynamics.ActiveReports.Label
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
    Friend WithEvents lblKazeiYobiN1 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKazeiYobiN2 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKazeiYobiN3 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKazeiYobiN4 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKazeiTaishoTax As DataDynamics.ActiveReports.Label
    Friend WithEvents Label4 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblShuText As DataDynamics.ActiveReports.Label
    Friend WithEvents lblShuHukuReki As DataDynamics.ActiveReports.Label

    ''' <summary>
    ''' The page-break fields from here through intBreakeMeisaiPagesCnt are Private, so only code
    ''' inside this class changes them. As Integers they start at 0, and the Strings start as
    ''' Nothing, so any comparison made before the first assignment sees those defaults.
    ''' </summary>
    Private intBrakePageCnt As Integer                       '改頁制御用のページ番号
    Private intNow_NEW_HASSO_NO As Integer                   '改頁制御用の現在の発送№
    Private strIraiDantaiNm As String                        '改頁制御用の依頼団体名称
    Private strIraiShozokuNm As String                       '改頁制御用の依頼所属名称
    Private strIraiTantoNm As String                         '改頁制御用の依頼担当者名称
    Private strHdIraiName As String
    ''' <summary>
    ''' IntTotalPages and IntBreakeCnts have no comment and are only declared here, so their meaning
    ''' comes entirely from the partial-class code that assigns them.
    ''' </summary>
    Private IntTotalPages As Integer
    Private IntBreakeCnts As Integer
    Private intBreakeMeisaiPagesCnt As Integer               '明細の改ページ用
    ''' <summary>
    ''' This is a compile-time constant, so changing the per-page line limit means editing and
    ''' rebuilding. It cannot be altered at run time.
    ''' </summary>
    Private Const CnPageMaxLine As Integer = 7               '明細の最大行数

    ''' <summary>
    ''' The connection is only declared here and stays Nothing until assigned. Opening it, using it
    ''' and closing or disposing it must therefore be handled elsewhere in the class.
    ''' </summary>
    Private Obj_m_cnn As System.Data.OleDb.OleDbConnection   'oledb接続オブジェクト
    ''' <summary>
    ''' The array is declared without bounds, so it is Nothing until a ReDim or an assignment gives
    ''' it elements. Indexing it earlier throws a NullReferenceException.
    ''' </summary>
    Private ObjstrTbl() As String                            'データー取得用テーブル

End Class
