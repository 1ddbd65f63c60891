' Declares the controls and working fields of an ActiveReports 3 report class. Labels carry the
' printed text, while Line and Shape controls and the report header and footer sections make up
' the ruled layout. Every control is declared Friend WithEvents, so any code in the same assembly
' can set a control's text directly, and handlers bound with Handles clauses stay attached when a
' control field is reassigned. Class-level Dim fields add private working state: page and break
' counters, a few strings, a constant of seven, an OLE DB connection and a string array.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Rpt_OrdHakushi2
    Inherits DataDynamics.ActiveReports.ActiveReport3

    ''' <summary>
    ''' Friend makes this label reachable from anywhere in the assembly, not just from the report.
    ''' WithEvents turns the field into a property whose setter unhooks Handles-bound handlers from
    ''' the old control and hooks them to the new one. The same rules hold for every control field
    ''' declared below.
    ''' </summary>
    Friend WithEvents lblMitsumoriComents As DataDynamics.ActiveReports.Label
    Friend WithEvents lblPrintDate As DataDynamics.ActiveReports.Label
    Friend WithEvents Label4 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label6 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label7 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblUserName1 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblUserName2 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label10 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label12 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblShinChuuKbn As DataDynamics.ActiveReports.Label
    Friend WithEvents lblName As DataDynamics.ActiveReports.Label
    Friend WithEvents lblAdress As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTel As DataDynamics.ActiveReports.Label
    Friend WithEvents lblOrderDay As DataDynamics.ActiveReports.Label
    Friend WithEvents Label3 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label13 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTaxKbn As DataDynamics.ActiveReports.Label
    Friend WithEvents lblOrderNo As DataDynamics.ActiveReports.Label
    Friend WithEvents Label18 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblUserAdress1 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblUserTelFax As DataDynamics.ActiveReports.Label
    Friend WithEvents lblMitsumorisharyo As DataDynamics.ActiveReports.Label
    Friend WithEvents Label17 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label19 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label20 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label21 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label22 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label23 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label24 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblCarName As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKatashiki As DataDynamics.ActiveReports.Label
    Friend WithEvents Label25 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label26 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label27 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label28 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label29 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label30 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label31 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label32 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblDoor As DataDynamics.ActiveReports.Label
    Friend WithEvents lblHensokuki As DataDynamics.ActiveReports.Label
    Friend WithEvents lblGrade As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTorokuNo As DataDynamics.ActiveReports.Label
    Friend WithEvents lblShakenbi As DataDynamics.ActiveReports.Label
    Friend WithEvents lblNenshiki As DataDynamics.ActiveReports.Label
    Friend WithEvents lblHaikiryo As DataDynamics.ActiveReports.Label
    Friend WithEvents lblColor As DataDynamics.ActiveReports.Label
    Friend WithEvents Label33 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label34 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblSokoKyori As DataDynamics.ActiveReports.Label
    Friend WithEvents lblShadaiBango As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTenkenBo As DataDynamics.ActiveReports.Label
    Friend WithEvents lblShiyou As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTaxInfo As DataDynamics.ActiveReports.Label
    Friend WithEvents Label37 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuNm1 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblShitadoriCarName As DataDynamics.ActiveReports.Label
    Friend WithEvents Label35 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label36 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label40 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label41 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label42 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label43 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label44 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label45 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label46 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label47 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label48 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label49 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label50 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label51 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKazeitaishoRitsu As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuhinRitsu As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTokubetsuShiyouRitsu As DataDynamics.ActiveReports.Label
    Friend WithEvents lblHontaiYobi As DataDynamics.ActiveReports.Label
    Friend WithEvents Label52 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Line controls only draw rules on the page and take no data. Their numbering has gaps, so a
    ''' missing number does not point to a missing control, and renaming one breaks any Handles
    ''' clause or other reference that uses the old name.
    ''' </summary>
    Friend WithEvents Line1 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line2 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line3 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line4 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line6 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line7 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line8 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line9 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line13 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line14 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line15 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line16 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line17 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line18 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line20 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line21 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line22 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line23 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line24 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line25 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line26 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line27 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line28 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line29 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line30 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line31 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line32 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line33 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line34 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line35 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line36 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line39 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line40 As DataDynamics.ActiveReports.Line
    Friend WithEvents lblSharyoHontaiKakaku As DataDynamics.ActiveReports.Label
    Friend WithEvents lblHontaiNebiki As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKazeiTaishoGaku As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuhin As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTokubetsu As DataDynamics.ActiveReports.Label
    Friend WithEvents lblHontaiYobiMoney As DataDynamics.ActiveReports.Label
    Friend WithEvents lblHontaiTotal As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKensaTorokuHiyou As DataDynamics.ActiveReports.Label
    Friend WithEvents lblShakoShomei As DataDynamics.ActiveReports.Label
    Friend WithEvents lblNoshahiyou As DataDynamics.ActiveReports.Label
    Friend WithEvents lblShitadoritetuduki As DataDynamics.ActiveReports.Label
    Friend WithEvents lblShitadorisateiryou As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKazeiYobiM1 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKazeiYobiM2 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label53 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label61 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label62 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label63 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label64 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label65 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label66 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label67 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label68 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label69 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label70 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label71 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label72 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKazeiYobiN1 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKazeiYobiN2 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKazeiYobiN3 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKazeiYobiN4 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label55 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKazeiTax As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKazeiYobiM3 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKazeiYobiM4 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblHontaiYobiMoneyTax As DataDynamics.ActiveReports.Label
    Friend WithEvents Label57 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTaxInfo1 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKazeiTaishoTax As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuhinTax As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTokubetsuTax As DataDynamics.ActiveReports.Label
    Friend WithEvents lblHontaiTotalTax As DataDynamics.ActiveReports.Label
    Friend WithEvents Label54 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblShokeihiKazeiMoney As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' These fields hold the report's header and footer sections rather than printable items. Event
    ''' handlers for section formatting would attach through these WithEvents fields, so renaming or
    ''' replacing them changes which handlers run.
    ''' </summary>
    Friend WithEvents ReportHeader1 As DataDynamics.ActiveReports.ReportHeader
    Friend WithEvents ReportFooter1 As DataDynamics.ActiveReports.ReportFooter
    Friend WithEvents lblFYakkanIppan1 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFYakkanIppan2 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFYakkanKappu2 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFYakkanKappu1 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFYakkanLoan1 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFYakkanLoan2 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFYakkanKojinJoho As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFYakkanIkkatuBarai As DataDynamics.ActiveReports.Label
    Friend WithEvents lblPageInfo As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Shape fields draw boxes and frames on the layout; like the lines, they hold no values of
    ''' their own.
    ''' </summary>
    Friend WithEvents ShapeFKojinJoho As DataDynamics.ActiveReports.Shape
    Friend WithEvents Shape4 As DataDynamics.ActiveReports.Shape
    Friend WithEvents Label196 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label201 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label202 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label203 As DataDynamics.ActiveReports.Label
    Friend WithEvents Line202 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line203 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line204 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line205 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line206 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line207 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line208 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line209 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line210 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line211 As DataDynamics.ActiveReports.Line
    Friend WithEvents lblPostNo As DataDynamics.ActiveReports.Label
    Friend WithEvents lblUserPostNo As DataDynamics.ActiveReports.Label
    Friend WithEvents Line212 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line5 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line19 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line183 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line190 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line191 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line192 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line213 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line37 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line54 As DataDynamics.ActiveReports.Line
    Friend WithEvents Shape3 As DataDynamics.ActiveReports.Shape
    Friend WithEvents Line214 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line215 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line216 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line217 As DataDynamics.ActiveReports.Line
    Friend WithEvents Label59 As DataDynamics.ActiveReports.Label
    Friend WithEvents Line218 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line219 As DataDynamics.ActiveReports.Line
    Friend WithEvents lblPaperVesion As DataDynamics.ActiveReports.Label
    Friend WithEvents Line139 As DataDynamics.ActiveReports.Line
    Friend WithEvents Label87 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label93 As DataDynamics.ActiveReports.Label
    Friend WithEvents Line149 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line223 As DataDynamics.ActiveReports.Line
    Friend WithEvents Label206 As DataDynamics.ActiveReports.Label
    Friend WithEvents Line222 As DataDynamics.ActiveReports.Line
    Friend WithEvents lblShuHukuReki As DataDynamics.ActiveReports.Label

    ''' <summary>
    ''' A Dim at class level in a class is Private, so only code inside this class can change these
    ''' counters. Each Integer starts at zero for every new report instance, so a reused instance
    ''' keeps whatever values an earlier run left unless it resets them.
    ''' </summary>
    Dim intBrakePageCnt As Integer
    Dim intNow_NEW_HASSO_NO As Integer

    ''' <summary>
    ''' These String fields start as Nothing, not as text. Code that calls instance members on them,
    ''' such as Length or Trim, before assigning a value would throw a NullReferenceException,
    ''' though string concatenation treats Nothing as empty.
    ''' </summary>
    Dim strIraiDantaiNm As String
    Dim strIraiShozokuNm As String
    Dim strIraiTantoNm As String

    Dim strHdIraiName As String
    ''' <summary>
    ''' These integer counters also start at zero per instance. Any division or modulo that uses one
    ''' of them before it has been set would divide by zero, so their assignment order matters
    ''' wherever they feed page arithmetic.
    ''' </summary>
    Dim IntTotalPages As Integer
    Dim IntBreakeCnts As Integer
    Dim intBreakeMeisaiPagesCnt As Integer
    ''' <summary>
    ''' This is a compile-time Integer constant with the value seven, so any code that uses it gets
    ''' the literal baked in at build time. A change here takes effect only after every project that
    ''' uses it is rebuilt, and page counts worked out from it shift with the new value. For
    ''' example, 15 rows split into 7 per page give 3 pages, but 2 pages at 8 per page.
    ''' </summary>
    Const CnPageMaxLine As Integer = 7

    ''' <summary>
    ''' Declaring this field creates no connection object; it holds Nothing until something assigns
    ''' one. Opening, using or closing it before that assignment throws a NullReferenceException.
    ''' Because it is an instance field, every report object carries its own reference, so two
    ''' reports can share one connection only if the same object is assigned to both.
    ''' </summary>
    Dim Obj_m_cnn As System.Data.OleDb.OleDbConnection
    ''' <summary>
    ''' This array is declared without bounds, so it is Nothing until it is assigned or sized with
    ''' ReDim. Reading Length or an element before then throws, and ReDim without Preserve discards
    ''' any strings already stored.
    ''' </summary>
    Dim ObjstrTbl() As String
End Class
