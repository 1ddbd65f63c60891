' Holds the program's shared state as public module fields: a few scalar settings and flags,
' scalar tax settings, and a large set of per-record values. These values are Decimal amounts,
' Double rates, Integer codes and String texts. Most record fields are arrays with upper bound 1,
' so each holds two values, and the accessory and cost arrays add a second dimension. Any code in
' the program reads and writes these fields directly, and nothing here resets them, so a value
' stays until something overwrites it. The module also declares Win32 entry points and constants
' for help, the common file dialogs, the current directory, the active window and the OS version.
' Option Strict Off allows implicit narrowing conversions and late binding in this file, and
' Option Compare Text makes its string comparisons case-insensitive.
Option Compare Text
Option Strict Off
Option Explicit On

Partial Module MjVariable
    ''' <summary>
    ''' Because this is a Const rather than a field, its value is fixed at compile time. Switching
    ''' between the two settings needs a rebuild, and the compiler can drop any If branch that tests
    ''' it.
    ''' </summary>
    Public Const PubBlnDeveloper As Boolean = False '開発環境で開発する場合はTrue、本番ファイルはFalse

#Region "共通"
    ''' <summary>
    ''' Public module fields exist once per process and are visible everywhere in the program. Until
    ''' some code assigns them, they hold Nothing, 0 or False.
    ''' </summary>
    Public PubStrReadFileName As String
    Public PubInt_FlgSave As Integer
    Public PubBlnChangeFlg As Boolean
    Public PubStrSagakuOver As String
    Public PubStrSagakuMinus As String

    ''' <summary>
    ''' These scalars are declared independently of the two-slot arrays PubDbl税率, PubInt端数処理 and
    ''' PubInt税処理 further down, so assigning one set does not change the other.
    ''' </summary>
    Public PubCDbl税率 As Double
    Public PubIntPubIntC端数処理 As Integer
    Public PubPubIntC税処理 As Integer

    ''' <summary>
    ''' When this value indexes the two-slot arrays below, it must be 0 or 1; any other value throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Public PubIntCurrentIndex As Integer

    Public PubStrJobControl1 As String
    Public PubStrJobControl2 As String
    '2016/05/20 追加開始
    Public PubStrW作成日付 As String
    Public PubStrW作成者 As String
    Public PubStrW更新日付 As String
    Public PubStrW更新者 As String
    '2016/05/20 追加終了
#End Region

#Region "ヘルプ用定数"
    ''' <summary>
    ''' These are WinHelp command codes for the wCommand argument. Some are typed Short, but all are
    ''' positive, so they widen to Integer unchanged. HELP_CONTENTS and HELP_INDEX share &amp;H3,
    ''' and HELP_SETCONTENTS and HELP_SETINDEX share &amp;H5, so the members of each pair cannot be
    ''' told apart by value.
    ''' </summary>
    Public Const HELP_COMMAND As Integer = &H102
    Public Const HELP_CONTENTS As Integer = &H3
    Public Const HELP_CONTEXT As Short = &H1

    Public Const HELP_CONTEXTPOPUP As Integer = &H8
    Public Const HELP_FORCEFILE As Integer = &H9
    Public Const HELP_HELPONHELP As Short = &H4

    Public Const HELP_INDEX As Short = &H3
    Public Const HELP_KEY As Short = &H101
    Public Const HELP_MULTIKEY As Integer = &H201
    Public Const HELP_PARTIALKEY As Integer = &H105
    Public Const HELP_QUIT As Short = &H2

    Public Const HELP_SETCONTENTS As Integer = &H5
    Public Const HELP_SETINDEX As Short = &H5
    Public Const HELP_SETWINPOS As Integer = &H203

    ''' <summary>
    ''' The common dialogs register this string as the message they send for their Help button. Its
    ''' message number is obtained at run time by registering the same string, not from a fixed
    ''' constant.
    ''' </summary>
    Public Const HELPMSGSTRING As String = "commdlg_help"
#End Region

#Region "GetOpenFileName(), GetSaveFileName()用定数"
    ''' <summary>
    ''' These are bit flags for the Flags member of the file-dialog structure and are combined with
    ''' Or. Being Private inside a Partial Module, they are visible to every part of MjVariable but
    ''' to nothing outside it.
    ''' </summary>
    Private Const OFN_READONLY As Short = &H1S
    Private Const OFN_OVERWRITEPROMPT As Short = &H2S
    Private Const OFN_HIDEREADONLY As Short = &H4S
    Private Const OFN_NOCHANGEDIR As Short = &H8S
    Private Const OFN_SHOWHELP As Short = &H10S
    Private Const OFN_NOVALIDATE As Short = &H100S
    Private Const OFN_ALLOWMULTISELECT As Short = &H200S
    Private Const OFN_EXTENSIONDIFFERENT As Short = &H400S
    Private Const OFN_PATHMUSTEXIST As Short = &H800S
    Private Const OFN_FILEMUSTEXIST As Short = &H1000S
    Private Const OFN_CREATEPROMPT As Short = &H2000S
    Private Const OFN_SHAREWARE As Short = &H4000S
    Private Const OFN_NOREADONLYRETURN As Short = &H8000S
    Private Const OFN_NOTESTFILECREATE As Integer = &H10000
    Private Const OFN_ENABLEHOOK As Boolean = False
#End Region

#Region "カレントディレクトリ取得関数()"
    ''' <summary>
    ''' This is the ANSI entry point, and the ByVal String is marshaled as a writable buffer. The
    ''' caller must preallocate lpBuffer, for example with Space(260), and pass that length. The
    ''' return value is the number of characters copied, excluding the terminating null. If the
    ''' buffer is too small, it returns the required size including the null, and 0 means failure.
    ''' For example, with a current directory of C:\Work it returns 7, and the path is
    ''' Left(lpBuffer, 7).
    ''' </summary>
    Public Declare Function GetCurrentDirectory Lib "kernel32" Alias "GetCurrentDirectoryA" (ByVal ByValnBufferLength As Integer, ByVal lpBuffer As String) As Integer
#End Region

#Region "ウィンドウを最前面に表示させるための宣言"
    ''' <summary>
    ''' Returns the handle of the calling thread's active window, or 0 if that thread has none.
    ''' </summary>
    Public Declare Function GetActiveWindow Lib "user32" () As Integer
#End Region

#Region "OSバージョン取得用定数"
    ''' <summary>
    ''' These are the platform ID values that GetVersionEx reports: 2 for NT-based Windows, 1 for
    ''' Windows 95/98/Me, and 0 for Win32s.
    ''' </summary>
    Public Const VER_PLATFORM_WIN32_NT As Short = 2
    Public Const VER_PLATFORM_WIN32_WINDOWS As Short = 1
    Public Const VER_PLATFORM_WIN32s As Short = 0
#End Region

    'データ表示用の定数
    Public PubStr_OrderNo(1) As String
    ''' <summary>
    ''' Each array from here on has upper bound 1, which gives elements at index 0 and index 1 only;
    ''' index 2 throws IndexOutOfRangeException.
    ''' </summary>
    Public PubStr見積日付(1) As String
    Public PubStr注文日付(1) As String
    Public PubStr新中区分(1) As String
    Public PubInt参照車両KEY(1) As Integer
    Public PubStr車名(1) As String
    Public PubStr車種(1) As String
    Public PubStrグレード(1) As String
    Public PubStr型式(1) As String
    Public PubStr装備品(1) As String
    Public PubIntドア(1) As Integer
    Public PubStr変速器(1) As String
    Public PubStr陸運局(1) As String
    Public PubStr番号1(1) As String
    Public PubStr記号(1) As String
    Public PubStr番号2(1) As String
    Public PubStr仕様区分(1) As String
    Public PubStr点検記録簿有無(1) As String
    Public PubStrShuHukuUmu(1) As String
    Public PubStr元号(1) As String
    Public PubStrNenshiki_Keishiki(1) As String
    Public PubStr車台番号(1) As String
    Public PubStr希望納期(1) As String
    Public PubStrSokoKyori(1) As String
    Public PubStr塗色(1) As String
    Public PubStr車検有効期限(1) As String
    Public PubStr型式指定番号(1) As String
    Public PubStrW類別(1) As String
    Public PubStrW自動車種別(1) As String '2013.11.25 追加 グレード欄に自動車種別を入力する
    Public PubStrW用途(1) As String '2013.11.25 追加
    Public PubStrW自家_事業区分(1) As String
    Public PubIntW最大積載量(1) As Integer
    Public PubIntW車両総重量1(1) As Integer
    Public PubIntW車両総重量2(1) As Integer
    Public PubIntW車両総重量(1) As Integer
    Public PubInt乗車定員1(1) As Integer
    Public PubInt乗車定員2(1) As Integer
    Public PubStrGendokiKatashiki(1) As String
    Public PubDblSoHaikiryo1(1) As Double
    Public PubStrSoHaikiryoView1(1) As String
    Public PubStrHaikiryoUnit1(1) As String
    Public PubDblSoHaikiryo2(1) As Double
    Public PubStrSoHaikiryoView2(1) As String
    Public PubStrHaikiryoUnit2(1) As String

    ''' <summary>
    ''' Money amounts are Decimal, which stores base-10 fractions exactly, while the rate fields
    ''' beside them are Double.
    ''' </summary>
    Public PubDecSharyoHontaiKin(1) As Decimal
    Public PubStr予備1(1) As String
    Public PubDecYobi1Kin(1) As Decimal
    ''' <summary>
    ''' Multiplying a Decimal by a Double yields a Double, and Option Strict Off converts it back
    ''' implicitly when it is stored in a Decimal field. For example, 10000D * 0.08 gives the Double
    ''' 800, and storing it in PubDecSharyoHontaiTaxKin keeps 800D.
    ''' </summary>
    Public PubDblSharyoHontaiTaxRitsu(1) As Double
    Public PubDecSahryoHontaiKazeiTaishoKin(1) As Decimal
    Public PubDecSharyoHontaiTaxKin(1) As Decimal

    Public PubDblFuzokuhinTaxRitsu(1) As Double
    Public PubDecFuzokuhinKin(1) As Decimal
    Public PubDecFuzokuhinTaxKin(1) As Decimal

    Public PubDblTokubetsuTaxRitsu(1) As Double
    Public PubDecTokubetsuKin(1) As Decimal
    Public PubDecTokubetsuTaxKin(1) As Decimal

    Public PubStr予備2(1) As String
    Public PubDecYobi2Money(1) As Decimal
    Public PubDecYobi2TaxKin(1) As Decimal
    Public PubDblYobi2TaxRitsu(1) As Double

    Public PubDecGenkinHanbaiKakakuKin(1) As Decimal
    Public PubDecKensaTorokuDaikoHiyo(1) As Decimal
    Public PubDecShakoShomeiDaikoHiyo(1) As Decimal
    Public PubDecNoshaHiyo(1) As Decimal
    Public PubDecShitadorishaDaikoHiyo(1) As Decimal
    Public PubDecShitadoriSateiryo(1) As Decimal

    Public PubStrShokeihiKazeiYobiNm1(1) As String
    Public PubDecShokeihiKazeiYobiKin1(1) As Decimal
    Public PubStrShokeihiKazeiYobiNm2(1) As String
    Public PubDecShokeihiKazeiYobiKin2(1) As Decimal
    Public PubStrShokeihiKazeiYobiNm3(1) As String
    Public PubDecShokeihiKazeiYobiKin3(1) As Decimal
    Public PubStrShokeihiKazeiYobiNm4(1) As String
    Public PubDecShokeihiKazeiYobiKin4(1) As Decimal
    Public PubDblShohiyouKazeiTaxRitsu(1) As Double
    Public PubDecShohiyoKazeiTaxKin(1) As Decimal
    Public PubDecShohiyoKazeiTotalKin(1) As Decimal

    Public PubDec検査登録(1) As Decimal
    Public PubDec車庫証明(1) As Decimal
    Public PubDec下取車預法定費用(1) As Decimal
    Public PubStr非課税他1名称(1) As String
    Public PubDec非課税他1(1) As Decimal
    Public PubStr非課税他2名称(1) As String
    Public PubDec非課税他2(1) As Decimal
    Public PubStr非課税他3名称(1) As String
    Public PubDec非課税他3(1) As Decimal
    Public PubStr非課税他4名称(1) As String
    Public PubDec非課税他4(1) As Decimal
    Public PubDecShohiyoHikazeiTotalKin(1) As Decimal

    Public PubInt自動車税開始月(1) As Integer
    Public PubDec自動車税額(1) As Decimal
    Public PubDec自動車取得税(1) As Decimal
    Public PubStrShutokuzeiName(1) As String
    Public PubDec自動車重量税(1) As Decimal
    Public PubDec下取車未納自動車税(1) As Decimal
    Public PubDec自賠責保険料(1) As Decimal
    ''' <summary>
    ''' This field is declared Integer despite its Dec prefix; the declared type, not the prefix,
    ''' decides what it stores.
    ''' </summary>
    Public PubDec自賠責保険月数(1) As Integer
    Public PubDecJAF(1) As Decimal
    Public PubStr任意保険種類(1) As String
    Public PubDec任意車両免責(1) As Decimal
    Public PubInt任意車両種類(1) As Integer
    Public PubDec任意車両保険金(1) As Decimal
    Public PubStr任意保険年齢(1) As String
    Public PubStr任意対人区分(1) As String
    Public PubInt任意対人種類(1) As Integer
    Public PubDec任意対人保険金(1) As Decimal
    Public PubStr任意対物区分(1) As String
    Public PubDec任意対物免責(1) As Decimal
    Public PubInt任意対物種類(1) As Integer
    Public PubDec任意対物保険金(1) As Decimal
    Public PubInt任意搭乗者種類(1) As Integer
    Public PubDec任意搭乗者保険金(1) As Decimal
    Public PubDecW任意保険金合計(1) As Decimal
    Public PubDecShohiyoAllTotalKin(1) As Decimal
    Public PubDecTaxAllTotalKin(1) As Decimal
    Public PubDecSogokeiKin(1) As Decimal
    Public PubDecW現金(1) As Decimal
    Public PubDecW申込金(1) As Decimal
    Public PubStr申込金日付(1) As String
    Public PubDecW下取車査定額(1) As Decimal
    Public PubDecW下取車価格(1) As Decimal
    Public PubStr課税事業者区分(1) As String
    Public PubDecShitadorishaTaxKin(1) As Decimal
    Public PubDecW下取車残債額(1) As Decimal
    Public PubDecW頭金合計(1) As Decimal
    Public PubStrW支払条件予備(1) As String
    Public PubDecWご予算(1) As Decimal
    Public PubDecW支払金合計(1) As Decimal
    Public PubDecW割賦元金(1) As Decimal
    Public PubDecW割賦手数料(1) As Decimal
    Public PubIntW支払回数(1) As Integer
    Public PubDblW手数料率(1) As Double
    Public PubDecW第1回分割支払金(1) As Decimal
    Public PubIntW第1回分割支払回数(1) As Integer
    Public PubDecW第2回分割支払金(1) As Decimal
    Public PubIntW第2回分割支払回数(1) As Integer
    Public PubDecW賞与月加算分割支払金(1) As Decimal
    Public PubIntW賞与月加算分割支払回数(1) As Integer
    Public PubStrW支払方法区分(1) As String
    Public PubIntW分割払種類(1) As Integer
    Public PubIntW支払回数2(1) As Integer
    Public PubStrW支払開始日付(1) As String
    Public PubStrW支払満了日付(1) As String
    ''' <summary>
    ''' This field is declared Integer despite its Str prefix. Assigning text to it converts
    ''' implicitly, and text that is not numeric throws InvalidCastException.
    ''' </summary>
    Public PubStrW支払日(1) As Integer
    Public PubStrW金融機関名(1) As String
    Public PubStrW金融機関支店名(1) As String
    Public PubIntWボーナス返済月1(1) As Integer
    Public PubIntボーナス返済月2(1) As Integer
    Public PubIntW割賦計算区分(1) As Integer
    Public PubDec割賦バックマージン(1) As Decimal
    Public PubIntW賞与通常回数(1) As Integer
    Public PubStrW割賦契約NO(1) As String
    Public PubStr下取車名(1) As String
    Public PubStr下取車種(1) As String
    Public PubStr下取車年式元号(1) As String
    Public PubStr下取車年式(1) As String
    Public PubStr下取車型式(1) As String
    Public PubStr下取車車台番号(1) As String
    Public PubStr下取車陸運局(1) As String
    Public PubStr下取車番号1(1) As String
    Public PubStr下取車記号(1) As String
    Public PubStr下取車番号2(1) As String
    Public PubInt下取車走行距離(1) As Integer
    Public PubStr下取車査定日(1) As String
    Public PubStr下取車車検満了日(1) As String
    Public PubStrW下取車所有者名(1) As String
    Public PubStrW下取車使用者名(1) As String
    Public PubStrShitadoriNenshikiMM(1) As String
    Public PubStrShitadoriDateToroku(1) As String
    Public PubStrShitadoriOwnewAddress(1) As String
    Public PubStrShitadoriOperatorAddress(1) As String


    Public PubStrW下取車残債支払方法(1) As String
    Public PubDecW下取車自賠責未経過額(1) As Decimal
    Public PubDecW下取車自動車税未経過額(1) As Decimal
    Public PubDecShitadoriRecycleKin(1) As Decimal

    Public PubStr下取車型式指定番号(1) As String
    Public PubStr下取車類別(1) As String
    ''' <summary>
    ''' This field is Long (64-bit), unlike the Integer code fields around it.
    ''' </summary>
    Public PubLngShiadoriCustCarIdKey(1) As Long
    Public PubDblShitadoriTaxRitsu(1) As Double
    Public PubIntTorokuMeigiCd(1) As Integer
    Public PubStrTorokuMeigiNm(1) As String
    Public PubStrTorokuMeigiPostNo(1) As String
    Public PubIntTorokuMeigiCityCd(1) As Integer
    Public PubStrTorokuMeigiPrefName(1) As String
    Public PubStrTorokuMeigiCityName(1) As String
    Public PubStrTorokuMeigiChoikiName(1) As String
    Public PubStrTorokuMeigiBanchi(1) As String
    Public PubStrTorokuMeigiBuillName(1) As String
    Public PubStrTorokuMeigiRoomNo(1) As String
    Public PubIntShokaishaCd(1) As Integer
    Public PubStrShokaishaNm(1) As String
    Public PubStrShokaishaPostNo(1) As String
    Public PubIntShokaishaCityCd(1) As Integer
    Public PubStrShokaishaPrefName(1) As String
    Public PubStrShokaishaCityName(1) As String
    Public PubStrShokaishaChoikiName(1) As String
    Public PubStrShokaishaBanchi(1) As String
    Public PubStrShokaishaBuillName(1) As String
    Public PubStrShokaishaRoomNo(1) As String
    '2017/02/04 追加開始
    Public PubStrNotes(1) As String
    '2017/02/04 追加終了
    Public PubIntW印鑑証明書(1) As Integer
    Public PubIntW住民票(1) As Integer
    Public PubIntW下取車納税証明(1) As Integer
    Public PubIntW保証人印鑑証明(1) As Integer
    Public PubIntW自認書_承諾書(1) As Integer
    Public PubIntW委任状(1) As Integer
    Public PubIntW譲渡証明(1) As Integer
    Public PubStrW担当者(1) As String
    Public PubInt担当者CODE(1) As Integer
    Public PubIntW顧客番号(1) As Integer
    Public PubStrW氏名(1) As String
    Public PubStrW氏名カナ(1) As String
    Public PubStrCustomerGroupName(1) As String
    Public PubStrCustomerStaffName(1) As String
    Public PubStrCustomerBD(1) As String
    Public PubIntCutomerCityCd(1) As Integer
    Public PubStrCutomerPostNo(1) As String
    Public PubStrCutomerPrefName(1) As String
    Public PubStrCutomerCityName(1) As String
    Public PubStrCutomerChoikiName(1) As String
    Public PubStrCutomerBanchi(1) As String
    Public PubStrCutomerBuillName(1) As String
    Public PubStrCutomerRoomNo(1) As String

    Public PubStrCutomerTelNo(1) As String
    Public PubStrCutomerTel_FaxNo(1) As String
    Public PubStrCutomerTel_InSideNo(1) As String
    Public PubStrCutomerTel_CellNo(1) As String

    Public PubStrW売上日付(1) As String
    Public PubStrW割賦元金入金日付(1) As String
    Public PubStr現金入金日付(1) As String
    Public PubStrW入金完了日付(1) As String
    Public PubStrW下取車引取日付(1) As String
    ''' <summary>
    ''' This field is declared String despite its Dec prefix. A number assigned here is stored as
    ''' text and is converted back whenever it is used in arithmetic.
    ''' </summary>
    Public PubDecW現金入金有無FLG(1) As String

    'スポンサー関連
    Public PubStrFusokuhinNm(1, 17) As String
    ''' <summary>
    ''' Each array here has a first index of 0 to 1 and a second index of 0 to 17, which is 2 × 18 =
    ''' 36 elements. Despite the Str prefix, CD and SU are Integer, while UnitPrice and MeisaiKin
    ''' are Decimal.
    ''' </summary>
    Public PubStrFusokuhinCD(1, 17) As Integer
    Public PubStrFusokuhinSU(1, 17) As Integer
    Public PubStrFusokuhinUnitPrice(1, 17) As Decimal
    Public PubStrFusokuhinMeisaiKin(1, 17) As Decimal

    'スポンサー消費税計算用
    Public PubStrFusokuGenkaUnit(1, 8) As String
    Public PubStrFusokuGenkaKei(1, 8) As String
    Public PubStrFusokuGenkaUnitT(1, 8) As String
    Public PubStrFusokuGenkaKeiT(1, 8) As String
    Public PubStrFusokuGenkaTotal(1) As String
    Public PubStrFusokuGenkaTotalT(1) As String

    ''' <summary>
    ''' These are per-slot counterparts of the scalar tax settings declared near the top.
    ''' </summary>
    Public PubDbl税率(1) As Double
    Public PubInt端数処理(1) As Integer
    Public PubInt税処理(1) As Integer

    ''' <summary>
    ''' WinHelp returns nonzero on success and 0 on failure, and the meaning of dwData depends on
    ''' the wCommand code passed with it.
    ''' </summary>
    Public Declare Function WinHelp Lib "user32" Alias "WinHelpA" (ByVal hWnd As Integer, ByVal lpHelpFile As String, ByVal wCommand As Integer, ByVal dwData As Integer) As Integer
    ''' <summary>
    ''' Both dialogs take the structure ByRef, so the path and flags the dialog writes back reach
    ''' the caller. They return nonzero when the user confirms, and 0 on cancel or error;
    ''' CommDlgExtendedError tells those two cases apart.
    ''' </summary>
    Public Declare Function GetOpenFileName Lib "comdlg32.dll" Alias "GetOpenFileNameA" (ByRef pOpenfilename As OPENFILENAME) As Integer
    Public Declare Function GetSaveFileName Lib "comdlg32.dll" Alias "GetSaveFileNameA" (ByRef pOpenfilename As OPENFILENAME) As Integer
    ''' <summary>
    ''' The structure's size member must be set before the call, otherwise the call returns 0. On
    ''' success, the reported platform ID can be compared with the VER_PLATFORM constants above.
    ''' </summary>
    Public Declare Function GetVersionEx Lib "kernel32" Alias "GetVersionExA" (ByRef lpVersionInformation As OSVERSIONINFO) As Integer
End Module
