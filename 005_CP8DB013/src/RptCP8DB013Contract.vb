Imports DataDynamics.ActiveReports
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class RptCP8DB013Contract
    Inherits DataDynamics.ActiveReports.ActiveReport3

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' This only forwards to the ActiveReport3 base so its cleanup runs; the override adds
        ' no cleanup of its own.
        MyBase.Dispose(disposing)
    End Sub
    ''' <summary>
    ''' The sections are declared WithEvents so that procedures with a Handles clause can bind
    ''' to section events, such as Format, which is raised before a section is laid out.
    ''' Removing the keyword breaks every such Handles clause at compile time.
    ''' </summary>
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    ''' <summary>
    ''' The Detail section is laid out again for each record the report processes. Its controls are
    ''' single objects that are drawn over and over, so a property set while one record is formatted
    ''' stays in place for the next record until it is set again.
    ''' </summary>
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    ''' <summary>
    ''' The page footer is formatted once for each page, after that page's other sections. A value
    ''' written into its controls therefore shows whatever state the report holds when that page is
    ''' finished.
    ''' </summary>
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
    ''' <summary>
    ''' A Label prints its Text string exactly as given. It has no output format of its own, unlike
    ''' a TextBox, so any number or date must already be turned into the wanted text before it is
    ''' assigned here.
    ''' </summary>
    Private WithEvents lblCurCarPrice As DataDynamics.ActiveReports.Label
    Private WithEvents labelHyoukabanInfo As DataDynamics.ActiveReports.Label
    Private WithEvents lblTitle As DataDynamics.ActiveReports.Label
    Private WithEvents lblUrinushiName1 As DataDynamics.ActiveReports.Label
    Private WithEvents lblKainushiName1 As DataDynamics.ActiveReports.Label
    Private WithEvents lblShadaiBango As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Assigning a different object to a WithEvents field detaches Handles-bound procedures from
    ''' the old object and attaches them to the new one. Code that replaces a control at run time
    ''' therefore keeps its event wiring, but only through this field.
    ''' </summary>
    Private WithEvents Label1 As DataDynamics.ActiveReports.Label
    Private WithEvents Label2 As DataDynamics.ActiveReports.Label
    Private WithEvents lblNo_CarName_Katashiki As DataDynamics.ActiveReports.Label
    Private WithEvents lblSokoKyori As DataDynamics.ActiveReports.Label
    Private WithEvents lblOwnerName As DataDynamics.ActiveReports.Label
    Private WithEvents lblOwnerAddress As DataDynamics.ActiveReports.Label
    Private WithEvents lblOperaterName As DataDynamics.ActiveReports.Label
    Private WithEvents lblOperaterAddress As DataDynamics.ActiveReports.Label
    Private WithEvents Label3 As DataDynamics.ActiveReports.Label
    Private WithEvents Label12 As DataDynamics.ActiveReports.Label
    Private WithEvents lblTorokuNo As DataDynamics.ActiveReports.Label
    Private WithEvents Label13 As DataDynamics.ActiveReports.Label
    Private WithEvents lblCarName As DataDynamics.ActiveReports.Label
    Private WithEvents lblKatashiki As DataDynamics.ActiveReports.Label
    Private WithEvents Label16 As DataDynamics.ActiveReports.Label
    Private WithEvents Label14 As DataDynamics.ActiveReports.Label
    Private WithEvents Label17 As DataDynamics.ActiveReports.Label
    Private WithEvents lblOwnerTate As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Private fields belong to the class, not to one file. Every Partial declaration of
    ''' RptCP8DB013Contract can read and write these controls, so renaming one means changing every
    ''' reference in each declaration of the class.
    ''' </summary>
    Private WithEvents lblShonenEEMM As DataDynamics.ActiveReports.Label
    Private WithEvents Label20 As DataDynamics.ActiveReports.Label
    Private WithEvents lblDateToroku As DataDynamics.ActiveReports.Label
    Private WithEvents Label22 As DataDynamics.ActiveReports.Label
    Private WithEvents lblDateShaken As DataDynamics.ActiveReports.Label
    Private WithEvents Label24 As DataDynamics.ActiveReports.Label
    Private WithEvents Label15 As DataDynamics.ActiveReports.Label
    Private WithEvents Label18 As DataDynamics.ActiveReports.Label
    Private WithEvents lblOperatorTate As DataDynamics.ActiveReports.Label
    Private WithEvents Label26 As DataDynamics.ActiveReports.Label
    Private WithEvents Label30 As DataDynamics.ActiveReports.Label
    Private WithEvents Label19 As DataDynamics.ActiveReports.Label
    Private WithEvents Label21 As DataDynamics.ActiveReports.Label
    Private WithEvents Label23 As DataDynamics.ActiveReports.Label
    Private WithEvents Label25 As DataDynamics.ActiveReports.Label
    Private WithEvents Label34 As DataDynamics.ActiveReports.Label
    Private WithEvents Label35 As DataDynamics.ActiveReports.Label
    Private WithEvents Label36 As DataDynamics.ActiveReports.Label
    Private WithEvents Label37 As DataDynamics.ActiveReports.Label
    Private WithEvents Label38 As DataDynamics.ActiveReports.Label
    Private WithEvents Label39 As DataDynamics.ActiveReports.Label
    Private WithEvents Label40 As DataDynamics.ActiveReports.Label
    Private WithEvents lblDateContract As DataDynamics.ActiveReports.Label
    Private WithEvents lblDateMeigiHenko As DataDynamics.ActiveReports.Label
    Private WithEvents lblCurJibaseki As DataDynamics.ActiveReports.Label
    Private WithEvents lblCurJidoshaZei As DataDynamics.ActiveReports.Label
    Private WithEvents lblCurReCycle As DataDynamics.ActiveReports.Label
    Private WithEvents lblCurTotalPrice As DataDynamics.ActiveReports.Label
    Private WithEvents lblShoiyoFutan As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Labels placed in the same section can overlap. A long Text that wraps can run into a
    ''' neighbouring control unless the label is sized for its largest expected value, because a
    ''' label does not push other controls aside.
    ''' </summary>
    Private WithEvents Label41 As DataDynamics.ActiveReports.Label
    Private WithEvents lblKaijoSonkinPercent As DataDynamics.ActiveReports.Label
    Private WithEvents lblDaysKensashoWatashi As DataDynamics.ActiveReports.Label
    Private WithEvents Label31 As DataDynamics.ActiveReports.Label
    Private WithEvents lblDaysKashiTanpo As DataDynamics.ActiveReports.Label
    Private WithEvents Label47 As DataDynamics.ActiveReports.Label
    Private WithEvents Label50 As DataDynamics.ActiveReports.Label
    Private WithEvents Label51 As DataDynamics.ActiveReports.Label
    Private WithEvents Label4 As DataDynamics.ActiveReports.Label
    Private WithEvents Label5 As DataDynamics.ActiveReports.Label
    Private WithEvents Label6 As DataDynamics.ActiveReports.Label
    Private WithEvents Label7 As DataDynamics.ActiveReports.Label
    Private WithEvents Label9 As DataDynamics.ActiveReports.Label
    Private WithEvents Label10 As DataDynamics.ActiveReports.Label
    Private WithEvents Label11 As DataDynamics.ActiveReports.Label
    Private WithEvents Label27 As DataDynamics.ActiveReports.Label
    Private WithEvents Label28 As DataDynamics.ActiveReports.Label
    Private WithEvents Label52 As DataDynamics.ActiveReports.Label
    Private WithEvents Label29 As DataDynamics.ActiveReports.Label
    Private WithEvents Label53 As DataDynamics.ActiveReports.Label
    Private WithEvents Label54 As DataDynamics.ActiveReports.Label
    Private WithEvents Label32 As DataDynamics.ActiveReports.Label
    Private WithEvents Label33 As DataDynamics.ActiveReports.Label
    Private WithEvents Label43 As DataDynamics.ActiveReports.Label
    Private WithEvents Label44 As DataDynamics.ActiveReports.Label
    Private WithEvents Label45 As DataDynamics.ActiveReports.Label
    Private WithEvents Label46 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' If a text is longer than this label's box, it is clipped or wrapped according to the label's
    ''' own settings. The surrounding Line controls do not grow with it, so any printed frame stays
    ''' the fixed size it was drawn at.
    ''' </summary>
    Private WithEvents lblTokuyakuJiko As DataDynamics.ActiveReports.Label
    Private WithEvents Label8 As DataDynamics.ActiveReports.Label
    Private WithEvents lblDateContractPaper As DataDynamics.ActiveReports.Label
    Private WithEvents Label55 As DataDynamics.ActiveReports.Label
    Private WithEvents Label56 As DataDynamics.ActiveReports.Label
    Private WithEvents Label58 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Each label is an independent control. Giving two labels the same text or position does not
    ''' link them, and a change to one never updates the other.
    ''' </summary>
    Private WithEvents lblNatsuin1 As DataDynamics.ActiveReports.Label
    Private WithEvents lblNatsuin2 As DataDynamics.ActiveReports.Label
    Private WithEvents lblUrinushiAddress As DataDynamics.ActiveReports.Label
    Private WithEvents lblUrinushiName2 As DataDynamics.ActiveReports.Label
    Private WithEvents Label57 As DataDynamics.ActiveReports.Label
    Private WithEvents Label63 As DataDynamics.ActiveReports.Label
    Private WithEvents Label64 As DataDynamics.ActiveReports.Label
    Private WithEvents lblKainushiAddress As DataDynamics.ActiveReports.Label
    Private WithEvents lblKainushiName2 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Any of these labels left without an assigned Text prints whatever text it was given at
    ''' design time. Clearing a label between uses has to be done explicitly.
    ''' </summary>
    Private WithEvents lblDateHikiwatashi As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Line controls are drawn shapes with no text or data, so nothing fills them at run time.
    ''' </summary>
    Private WithEvents Line1 As DataDynamics.ActiveReports.Line
    ''' <summary>
    ''' Field declaration order has no effect on where a control appears or which one is drawn on
    ''' top. Position comes from each control's own coordinates, and stacking comes from the order
    ''' in which controls sit in their section.
    ''' </summary>
    Private WithEvents Label42 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' A Line is placed by its two end points, X1/Y1 and X2/Y2, measured within the section that
    ''' holds it. A line with equal Y values is horizontal, and one with equal X values is vertical.
    ''' </summary>
    Private WithEvents Line2 As DataDynamics.ActiveReports.Line
    Private WithEvents Line3 As DataDynamics.ActiveReports.Line
    Private WithEvents Line4 As DataDynamics.ActiveReports.Line
    Private WithEvents Line5 As DataDynamics.ActiveReports.Line
    Private WithEvents Line6 As DataDynamics.ActiveReports.Line
    Private WithEvents Line7 As DataDynamics.ActiveReports.Line
    Private WithEvents Line8 As DataDynamics.ActiveReports.Line
    Private WithEvents Line9 As DataDynamics.ActiveReports.Line
    Private WithEvents Line10 As DataDynamics.ActiveReports.Line
    Private WithEvents Line11 As DataDynamics.ActiveReports.Line
    Private WithEvents Line12 As DataDynamics.ActiveReports.Line
    Private WithEvents Line13 As DataDynamics.ActiveReports.Line
    Private WithEvents Line14 As DataDynamics.ActiveReports.Line
    Private WithEvents Line15 As DataDynamics.ActiveReports.Line
    Private WithEvents Line16 As DataDynamics.ActiveReports.Line
    Private WithEvents Line17 As DataDynamics.ActiveReports.Line
    Private WithEvents Line18 As DataDynamics.ActiveReports.Line
    Private WithEvents Line19 As DataDynamics.ActiveReports.Line
    Private WithEvents Line20 As DataDynamics.ActiveReports.Line
    Private WithEvents Line21 As DataDynamics.ActiveReports.Line
    ''' <summary>
    ''' Lines are not anchored to labels. Moving or resizing a label leaves every line where it was,
    ''' so a change to the layout has to move the matching lines by hand to keep frames and rules
    ''' aligned.
    ''' </summary>
    Private WithEvents Line22 As DataDynamics.ActiveReports.Line
    Private WithEvents Line23 As DataDynamics.ActiveReports.Line
    Private WithEvents Line24 As DataDynamics.ActiveReports.Line
    Private WithEvents Line25 As DataDynamics.ActiveReports.Line
    Private WithEvents Line26 As DataDynamics.ActiveReports.Line
    Private WithEvents Line27 As DataDynamics.ActiveReports.Line
    Private WithEvents Line28 As DataDynamics.ActiveReports.Line
    Private WithEvents Line29 As DataDynamics.ActiveReports.Line
    Private WithEvents Line30 As DataDynamics.ActiveReports.Line
    Private WithEvents Line31 As DataDynamics.ActiveReports.Line
    Private WithEvents Line32 As DataDynamics.ActiveReports.Line
    Private WithEvents Line33 As DataDynamics.ActiveReports.Line
    Private WithEvents Line34 As DataDynamics.ActiveReports.Line
    Private WithEvents Line35 As DataDynamics.ActiveReports.Line
    Private WithEvents Line36 As DataDynamics.ActiveReports.Line
    Private WithEvents Line37 As DataDynamics.ActiveReports.Line
    Private WithEvents Line38 As DataDynamics.ActiveReports.Line
    Private WithEvents Line39 As DataDynamics.ActiveReports.Line
    Private WithEvents Line40 As DataDynamics.ActiveReports.Line
    Private WithEvents Line41 As DataDynamics.ActiveReports.Line
    Private WithEvents Line42 As DataDynamics.ActiveReports.Line
    Private WithEvents Line43 As DataDynamics.ActiveReports.Line
    Private WithEvents Line44 As DataDynamics.ActiveReports.Line
    ''' <summary>
    ''' These labels are declared after the lines, but that does not put them in a separate group or
    ''' draw them above the lines. The section they are added to and their coordinates decide where
    ''' they print.
    ''' </summary>
    Private WithEvents Label48 As DataDynamics.ActiveReports.Label
    Private WithEvents Label49 As DataDynamics.ActiveReports.Label
    Private WithEvents Label60 As DataDynamics.ActiveReports.Label
    Private WithEvents Label59 As DataDynamics.ActiveReports.Label

    ''' <summary>
    ''' This is Nothing until an array is assigned, and reading an element before that throws
    ''' NullReferenceException.
    ''' </summary>
    Private ObjStrTbl() As String
    ''' <summary>
    ''' Integer fields start at 0 for each new report instance. A count kept here carries over
    ''' only if the same instance is run again.
    ''' </summary>
    Private intBrakePageCnt As Integer
    ''' <summary>
    ''' An Integer holds values up to 2,147,483,647. With Visual Basic's default overflow checking,
    ''' adding 1 to that value throws OverflowException instead of wrapping to a negative number.
    ''' </summary>
    Private intNow_NEW_HASSO_NO As Integer
    ''' <summary>
    ''' These strings start as Nothing, not as an empty string. The &amp; operator treats
    ''' Nothing as empty, but calling a member such as Length or Trim on one of them before it
    ''' is assigned throws NullReferenceException.
    ''' </summary>
    Private strIraiDantaiNm As String
    ''' <summary>
    ''' Each name part is stored on its own. Joining them with &amp; adds no separator, so "A" &amp;
    ''' "B" gives "AB"; any space or punctuation between parts has to be concatenated explicitly.
    ''' </summary>
    Private strIraiShozokuNm As String
    Private strIraiTantoNm As String
    Private strHdIraiName As String
    ''' <summary>
    ''' In Visual Basic, / between Integers returns a Double and \ truncates. With CnPageMaxLine at
    ''' 7, 15 rows give 15 \ 7 = 2, so a count that must round up is written (15 + 7 - 1) \ 7 = 3.
    ''' </summary>
    Private IntTotalPages As Integer
    ''' <summary>
    ''' This starts at 0 for each report instance, like the other Integer fields. A loop that runs
    ''' from 1 to this value does not run at all until it is set to a positive number.
    ''' </summary>
    Private IntBreakeCnts As Integer
    ''' <summary>
    ''' Assigning a Double to this Integer field rounds it with banker's rounding, so 2.5 becomes 2
    ''' and 3.5 becomes 4. A page count taken from a / result can therefore come out one short
    ''' unless it is computed with \ or rounded up first.
    ''' </summary>
    Private intBreakeMeisaiPagesCnt As Integer
    ''' <summary>
    ''' As a Const, this value is fixed at compile time and cannot differ between report runs.
    ''' </summary>
    Private Const CnPageMaxLine As Integer = 7
    ''' <summary>
    ''' This is Nothing until a connection is assigned, and any command built on it before then
    ''' fails.
    ''' </summary>
    Private Obj_m_cnn As System.Data.OleDb.OleDbConnection
    ''' <summary>
    ''' This starts as False until it is set.
    ''' </summary>
    Private ObjblnTopStringUmu As Boolean

End Class
