Option Strict Off
Option Explicit On

Imports System.Math

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Rpt_EstHakushi1
    Inherits DataDynamics.ActiveReports.ActiveReport3
    '*********************************************************************************
    '   見積書（自動車一括）(Rpt_EstHakushi1.rpt)
    '*********************************************************************************

    Dim intBrakePageCnt As Integer
    '宣言
    Dim intNow_NEW_HASSO_NO As Integer               'Newデータの発掘No
    ''' <summary>
    ''' Dim at class level makes these Private, the same access as strHdIraiName below. As String
    ''' fields they hold Nothing until something assigns them.
    ''' </summary>
    Dim strIraiDantaiNm As String
    ''' <summary>
    ''' strIraiShozokuNm and strIraiTantoNm sit beside strIraiDantaiNm as three separate strings,
    ''' and each starts as Nothing. VB's &amp; operator treats Nothing as a zero-length string, so
    ''' joining them with &amp; does not throw. Calling a String method such as .Trim or .Length on
    ''' one that was never assigned raises NullReferenceException.
    ''' </summary>
    Dim strIraiShozokuNm As String
    Dim strIraiTantoNm As String
    ''' <summary>
    ''' Writing Private here gives strHdIraiName the same access the Dim fields above have; only the
    ''' keyword differs. It is Nothing until set. VB's = comparison treats Nothing and a zero-length
    ''' string as equal, but instance methods called on Nothing throw.
    ''' </summary>
    Private strHdIraiName As String

    ''' <summary>
    ''' These counters belong to the instance and start at 0. A report object that is run again
    ''' keeps whatever the earlier run left in them unless they are set again.
    ''' </summary>
    Dim IntTotalPages As Integer                ' ﾄｰﾀﾙ頁数
    ''' <summary>
    ''' VB identifiers ignore case, so IntBreakeCnts and intBreakeCnts would be one name, and a
    ''' second field that differs only in case will not build. Spelling does count: IntBreakeCnts
    ''' here and intBrakePageCnt at the top of the class are distinct fields, so a change meant for
    ''' one must use its exact spelling.
    ''' </summary>
    Dim IntBreakeCnts As Integer                '改頁カウント 
    ''' <summary>
    ''' These counters are Integer, so dividing one by CnPageMaxLine with / yields a Double. Under
    ''' Option Strict Off that Double is narrowed without warning when stored back in an Integer,
    ''' and the narrowing rounds to even instead of truncating. For example, 20 / 7 stored in an
    ''' Integer becomes 3, while 20 \ 7 gives 2. Likewise 15 / 7 stored gives 2, the same as 15 \ 7.
    ''' </summary>
    Dim intBreakeMeisaiPagesCnt As Integer      '改頁カウント（明細部分）
    ''' <summary>
    ''' As a Const this is fixed when the project is built, so a different limit means a rebuild.
    ''' </summary>
    Private Const CnPageMaxLine As Integer = 7  '1ページあたりに最大行数

    'Viewerへ渡す用、見積中間テーブル
    Private Obj_m_cnn As System.Data.OleDb.OleDbConnection             'DBｵｰﾌﾟﾝ用ｸﾗｽ
    ''' <summary>
    ''' Declared with no bounds, the array is Nothing until a ReDim or an assignment gives it one.
    ''' UBound or indexing before that throws.
    ''' </summary>
    Private ObjstrTbl() As String                           '汎用テーブル

    ''' <summary>
    ''' Label49 to Label52 and the other numbered labels are Friend WithEvents. Any code in the same
    ''' assembly can reach them through a report instance. VB wraps each WithEvents field so that
    ''' handlers declared with Handles follow whatever control is assigned to it. Each field is
    ''' Nothing until a control is assigned, so setting .Text before then throws
    ''' NullReferenceException.
    ''' </summary>
    Friend WithEvents Label49 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label50 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label51 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' The three Ritsu labels and lblHontaiYobi hold text only. A number assigned straight to Text
    ''' under Option Strict Off is converted with the current culture and no formatting. For
    ''' example, 0.1 becomes "0.1", while Format(0.1, "0%") gives "10%".
    ''' </summary>
    Friend WithEvents lblKazeitaishoRitsu As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuhinRitsu As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTokubetsuShiyouRitsu As DataDynamics.ActiveReports.Label
    Friend WithEvents lblHontaiYobi As DataDynamics.ActiveReports.Label
    Friend WithEvents Label52 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Line1 to Line40 are drawn rule objects and hold no value of their own. None of the fields in
    ''' this class has an initializer, so declaration order carries no meaning. The number in a Line
    ''' name says nothing about where it sits on the page.
    ''' </summary>
    Friend WithEvents Line1 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line2 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line3 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line4 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line5 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line6 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line7 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line8 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line9 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line10 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line11 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line12 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line13 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line14 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line15 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line16 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line17 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line18 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line19 As DataDynamics.ActiveReports.Line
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
    Friend WithEvents Line37 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line38 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line39 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line40 As DataDynamics.ActiveReports.Line
    ''' <summary>
    ''' The labels from lblSharyoHontaiKakaku down hold text, so any sum has to be done on numbers
    ''' before the result is written. Reading a figure back out of Text means parsing a string.
    ''' CInt("1,234") gives 1234 in a culture whose group separator is a comma, but Val("1,234")
    ''' stops at the comma and gives 1.
    ''' </summary>
    Friend WithEvents lblSharyoHontaiKakaku As DataDynamics.ActiveReports.Label
    Friend WithEvents lblHontaiNebiki As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKazeiTaishoGaku As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuhin As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTokubetsu As DataDynamics.ActiveReports.Label
    Friend WithEvents lblHontaiYobiMoney As DataDynamics.ActiveReports.Label
    Friend WithEvents lblHontaiTotal As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' lblKensaTorokuHiyou to lblShitadorisateiryou follow the same text-only rule. A blank Text
    ''' and a Text of "0" print differently, so whichever one code writes for an absent value is
    ''' exactly what the page shows.
    ''' </summary>
    Friend WithEvents lblKensaTorokuHiyou As DataDynamics.ActiveReports.Label
    Friend WithEvents lblShakoShomei As DataDynamics.ActiveReports.Label
    Friend WithEvents lblNoshahiyou As DataDynamics.ActiveReports.Label
    Friend WithEvents lblShitadoritetuduki As DataDynamics.ActiveReports.Label
    Friend WithEvents lblShitadorisateiryou As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Only the 1 and 2 fields of this amount set are here. lblKazeiYobiM3 and lblKazeiYobiM4 are
    ''' declared further down, next to lblKazeiTax.
    ''' </summary>
    Friend WithEvents lblKazeiYobiM1 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKazeiYobiM2 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Label53 and Label61 to Label72 skip numbers, and the same happens throughout the numbered
    ''' labels. The digits are part of each name, not a counted sequence. A loop that builds names
    ''' such as "Label" &amp; i would hit gaps, for example between 53 and 61.
    ''' </summary>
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
    ''' <summary>
    ''' lblKazeiYobiN1 to N4 share their suffixes with lblKazeiYobiM1 to M4. Nothing in the types
    ''' links an N field to its M field, so any pairing between the two sets rests only on writing
    ''' matching suffixes.
    ''' </summary>
    Friend WithEvents lblKazeiYobiN1 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKazeiYobiN2 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKazeiYobiN3 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKazeiYobiN4 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label55 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Imports System.Math lets Round be called unqualified in this class, and Math.Round defaults
    ''' to round-half-to-even. So Round(2.5) is 2 and Round(3.5) is 4, which means a figure ending
    ''' in exactly .5 does not always go up. Math.Round(2.5, MidpointRounding.AwayFromZero) gives 3.
    ''' </summary>
    Friend WithEvents lblKazeiTax As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' lblTaxInfo1 and lblTaxInfo2 are several declarations apart. Where a field is declared has no
    ''' effect on where its control prints.
    ''' </summary>
    Friend WithEvents lblTaxInfo1 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' lblKazeiTaishoTax, lblFuzokuhinTax and lblTokubetsuTax share stems with lblKazeiTaishoGaku,
    ''' lblFuzokuhin and lblTokubetsu above. The labels are linked by name only, so a change to one
    ''' of a pair has to be carried to its partner by hand.
    ''' </summary>
    Friend WithEvents lblKazeiTaishoTax As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuhinTax As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTokubetsuTax As DataDynamics.ActiveReports.Label
    Friend WithEvents Label54 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTaxInfo2 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label60 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label73 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label74 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label76 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label77 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label78 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label79 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' In this block the lblFuzokuNm run begins at 2, while lblFuzokuSu and lblFuzokuKin both run
    ''' from 1 to 9. The three runs line up by suffix, so row n uses the Nm, Su and Kin fields
    ''' ending in n. They are separate fields, not an array, so code that fills rows has to name
    ''' each field or look the control up by name.
    ''' </summary>
    Friend WithEvents lblFuzokuNm2 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuNm3 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuNm4 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuNm5 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuNm6 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuNm7 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuNm8 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuNm9 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label88 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label38 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label80 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' A quantity assigned straight to one of these labels under Option Strict Off becomes its
    ''' plain digits. So 3 prints as "3", and 0 prints as "0" rather than blank.
    ''' </summary>
    Friend WithEvents lblFuzokuSu1 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuSu2 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuSu3 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuSu4 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuSu5 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuSu6 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuSu7 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuSu8 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuSu9 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' lblFuzokuKinTotal is a separate label with no link to lblFuzokuKin1 to 9, and it shows only
    ''' what code writes to it. The rows and the total can disagree unless the total is worked out
    ''' from the same numbers. For example, rows of 1000, 2500 and 0 give 3500, and that figure must
    ''' be written to the total label explicitly.
    ''' </summary>
    Friend WithEvents lblFuzokuKin1 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuKin2 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuKin3 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuKin4 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuKin5 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuKin6 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuKin7 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuKin8 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuKin9 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuKinTotal As DataDynamics.ActiveReports.Label
    Friend WithEvents Label81 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label82 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label83 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label84 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label85 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label86 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Same nine-by-three pattern as the accessory rows: lblTokubetsuNm, lblTokubetsuSu and
    ''' lblTokubetsuKin 1 to 9 are separate fields, each set by name.
    ''' </summary>
    Friend WithEvents lblTokubetsuNm1 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTokubetsuNm2 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTokubetsuNm3 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTokubetsuNm4 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTokubetsuNm5 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTokubetsuNm6 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTokubetsuNm7 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTokubetsuNm8 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTokubetsuNm9 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label98 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Only lblTokubetsuSu1 and lblTokubetsuSu2 are declared at this point. A Label118 declaration
    ''' follows them directly.
    ''' </summary>
    Friend WithEvents lblTokubetsuSu1 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTokubetsuSu2 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label118 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' lblShitadori1 to lblShitadori3 share their prefix with lblShitadoritetuduki and
    ''' lblShitadorisateiryou. A search on lblShitadori therefore finds five fields, not three.
    ''' </summary>
    Friend WithEvents lblShitadori1 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblShitadori2 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblShitadori3 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label121 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label126 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label128 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label131 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label132 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label133 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label134 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label137 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label139 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label140 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label141 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label142 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label143 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label144 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label145 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label146 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' lblJibaisekiMikeikagaku and lblJidoshaZeiMikeikagaku take text like the amount labels.
    ''' Format(12345, "#,##0") gives "12,345", while assigning 12345 directly gives "12345".
    ''' </summary>
    Friend WithEvents lblJibaisekiMikeikagaku As DataDynamics.ActiveReports.Label
    Friend WithEvents Label149 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label150 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label151 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label152 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label153 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblJidoshaZeiMikeikagaku As DataDynamics.ActiveReports.Label
    Friend WithEvents Label156 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label157 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' The lblKappu fields run from lblKappuShokai to lblKappuTesuryo and are scattered among
    ''' numbered labels. There are twelve of them here, so a change to the whole set should search
    ''' on the lblKappu prefix rather than edit one contiguous block.
    ''' </summary>
    Friend WithEvents lblKappuShokai As DataDynamics.ActiveReports.Label
    Friend WithEvents Label163 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label164 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label165 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label166 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label167 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label168 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label169 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label170 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label171 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label173 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label174 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label176 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKappuNikaime As DataDynamics.ActiveReports.Label
    Friend WithEvents Label162 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label197 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label198 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label199 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label172 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label175 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label200 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label177 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label181 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label182 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKappuBonusJi As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKappuBank As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKappuKikan As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' lblKappuKaisu and lblKappuKaisuB differ only by the trailing B, and both are Label. A swap
    ''' between them builds without any warning, and the same is true of lblKappuBonusJi and
    ''' lblKappuBonusMonth.
    ''' </summary>
    Friend WithEvents lblKappuKaisu As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKappuKaisuB As DataDynamics.ActiveReports.Label
    Friend WithEvents Label183 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label184 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label185 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label186 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKappuPayDay As DataDynamics.ActiveReports.Label
    Friend WithEvents Label190 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKappuTotalKaisu As DataDynamics.ActiveReports.Label
    Friend WithEvents Label187 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKappuBonusMonth As DataDynamics.ActiveReports.Label
    Friend WithEvents Label179 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' A fractional value assigned directly to lblKappuGankinR or lblKappuTesuryo prints
    ''' unformatted. For example, 0.035 shows "0.035", while Format(0.035, "0.0%") shows "3.5%".
    ''' </summary>
    Friend WithEvents lblKappuGankinR As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKappuTesuryo As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' The declarations go from Line41 straight to Line43, and Line42 appears much further down
    ''' beside Line133. The numbering follows naming, not position on the page.
    ''' </summary>
    Friend WithEvents Line41 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line43 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line44 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line45 As DataDynamics.ActiveReports.Line
    Friend WithEvents Label75 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label122 As DataDynamics.ActiveReports.Label
    Friend WithEvents Line46 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line47 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line48 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line49 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line50 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line51 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line52 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line53 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line54 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line55 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line56 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line57 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line58 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line59 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line60 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line61 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line62 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line63 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line64 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line65 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line66 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line67 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line68 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line69 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line70 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line71 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line72 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line73 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line74 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line75 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line76 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line77 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line78 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line79 As DataDynamics.ActiveReports.Line
    ''' <summary>
    ''' After Line79 the numbering jumps to Line160. Each Line field is an independent object, so a
    ''' gap in the numbers has no effect on the report.
    ''' </summary>
    Friend WithEvents Line160 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line161 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line162 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line163 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line164 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line165 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line166 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line167 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line168 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line169 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line170 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line171 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line172 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line173 As DataDynamics.ActiveReports.Line
    ''' <summary>
    ''' Shape1 and Shape2 are the only Shape fields here. Like the Line fields they carry no data,
    ''' and their WithEvents wrapping matters only if a Handles clause names them.
    ''' </summary>
    Friend WithEvents Shape1 As DataDynamics.ActiveReports.Shape
    Friend WithEvents Shape2 As DataDynamics.ActiveReports.Shape
    ''' <summary>
    ''' Each reference to lblTitle, like every WithEvents field, goes through the property VB wraps
    ''' around it. Reading or setting its Text is therefore a property call, not a plain field
    ''' access.
    ''' </summary>
    Friend WithEvents lblTitle As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' This field uses the prefix label instead of lbl, so a search on lbl misses it.
    ''' </summary>
    Friend WithEvents labelHyoukabanInfo As DataDynamics.ActiveReports.Label
    Friend WithEvents Line179 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line180 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line181 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line182 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line183 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line184 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line185 As DataDynamics.ActiveReports.Line
    Friend WithEvents Label16 As DataDynamics.ActiveReports.Label
    Friend WithEvents Line186 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line187 As DataDynamics.ActiveReports.Line
    ''' <summary>
    ''' lblPaperVersion is Friend, so any code in the assembly that holds the report can overwrite
    ''' its Text. Nothing in this class restricts which caller sets it last.
    ''' </summary>
    Friend WithEvents lblPaperVersion As DataDynamics.ActiveReports.Label
    Friend WithEvents Label1 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label107 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label129 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label130 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label136 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label109 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label138 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Line42 is declared here, away from Line41 and Line43. Regrouping fields that have no
    ''' initializers changes nothing at run time.
    ''' </summary>
    Friend WithEvents Line42 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line133 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line174 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line175 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line176 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line177 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line178 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line139 As DataDynamics.ActiveReports.Line
    Friend WithEvents Label14 As DataDynamics.ActiveReports.Label
    Friend WithEvents Line149 As DataDynamics.ActiveReports.Line
    Friend WithEvents Label101 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label59 As DataDynamics.ActiveReports.Label
    Friend WithEvents Line190 As DataDynamics.ActiveReports.Line
    Friend WithEvents Label154 As DataDynamics.ActiveReports.Label
    Friend WithEvents Line191 As DataDynamics.ActiveReports.Line
    ''' <summary>
    ''' lblShuHukuReki ends the field list and follows the same rules as the rest. It is Nothing
    ''' until assigned, reachable from anywhere in the assembly, and holds text only.
    ''' </summary>
    Friend WithEvents lblShuHukuReki As DataDynamics.ActiveReports.Label
End Class
