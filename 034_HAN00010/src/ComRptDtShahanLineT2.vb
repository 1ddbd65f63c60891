' Declares the layout of an ActiveReports 3 report: its page, report, group and detail sections,
' the labels and text boxes placed in them, and the private state the report keeps while it runs.
' Every control and section field is declared WithEvents, so handler methods of this class can
' attach to their events with Handles clauses. Apart from the controls, the class holds an OleDb
' connection reference, two parallel sets of Double totals (one report-wide, one suffixed Grp) and
' a Boolean used for page breaking. Option Strict Off allows late binding and implicit narrowing
' conversions everywhere in the class.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ComRptDtShahanLineT2
    Inherits DataDynamics.ActiveReports.ActiveReport3

    'ActiveReport overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The override adds no cleanup of its own and passes the disposing flag straight to the
        ' base report, so none of the fields declared below is released here.
        MyBase.Dispose(disposing)
    End Sub
    ''' <summary>
    ''' The detail section repeats once per record, while the header and footer sections frame each
    ''' page, the whole report or each group.
    ''' </summary>
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
    Private WithEvents Category As DataDynamics.ActiveReports.Label
    Private WithEvents Label1 As DataDynamics.ActiveReports.Label
    Private WithEvents lblTitle As DataDynamics.ActiveReports.Label
    Private WithEvents lblPages As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' ReportInfo is the ActiveReports control that renders run-time values such as the page number
    ''' through its format string, rather than data from a record.
    ''' </summary>
    Private WithEvents ReportInfo As DataDynamics.ActiveReports.ReportInfo
    Private WithEvents Label3 As DataDynamics.ActiveReports.Label
    Private WithEvents txtSoHaikiryoView1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtSoHaikiryo2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtHaikiryoUnit1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents lblDemo As DataDynamics.ActiveReports.Label
    Private WithEvents Label9 As DataDynamics.ActiveReports.Label
    Private WithEvents lblSokoKyoriPH As DataDynamics.ActiveReports.Label
    Private WithEvents txtGradeType As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtDateShiire As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtShireKbn As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtSalePrice As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtSalePrice2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtShirePrice As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtSoHaikiryo1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtShireTax As DataDynamics.ActiveReports.TextBox
    Private WithEvents lblCarName As DataDynamics.ActiveReports.Label
    Private WithEvents lblDateOrder As DataDynamics.ActiveReports.Label
    Private WithEvents lblShirePrice As DataDynamics.ActiveReports.Label
    Private WithEvents lblShahanPrice As DataDynamics.ActiveReports.Label
    Private WithEvents txtDateOrder As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtCarName As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtPayAllKin As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtCarKindNm As DataDynamics.ActiveReports.TextBox
    Private WithEvents lblArari As DataDynamics.ActiveReports.Label
    Private WithEvents lblDateShakenPH As DataDynamics.ActiveReports.Label
    Private WithEvents txtCustomerName As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtTaxTotalKin As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtGendokiKatashiki As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtSokoKyori As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtShadaiBango As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtDateShaken As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtDateEstimate As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtAll_TotalKin As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label2 As DataDynamics.ActiveReports.Label
    Private WithEvents txtOrderNo As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label10 As DataDynamics.ActiveReports.Label
    Private WithEvents txtStaffName As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' Report header and footer print once per run, so controls placed in the report footer suit
    ''' grand totals.
    ''' </summary>
    Private WithEvents ReportHeader1 As DataDynamics.ActiveReports.ReportHeader
    Private WithEvents ReportFooter1 As DataDynamics.ActiveReports.ReportFooter
    ''' <summary>
    ''' The RF, GF and GH suffixes on control names match the report footer, group footer and group
    ''' header fields; the suffix is only a naming convention and is not checked by the framework.
    ''' </summary>
    Private WithEvents lblShirePriceRF As DataDynamics.ActiveReports.Label
    Private WithEvents lblShahanPriceRF As DataDynamics.ActiveReports.Label
    Private WithEvents lblArariRF As DataDynamics.ActiveReports.Label
    Private WithEvents Label7 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' A group header starts a new group whenever its DataField value changes between consecutive
    ''' records, so the rows must be sorted by that field for each group to appear only once.
    ''' </summary>
    Private WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents lblGrpFotInfo As DataDynamics.ActiveReports.Label
    Private WithEvents lblShirePriceGF As DataDynamics.ActiveReports.Label
    Private WithEvents lblShahanPriceGF As DataDynamics.ActiveReports.Label
    Private WithEvents lblArariGF As DataDynamics.ActiveReports.Label
    Private WithEvents txtStaffCdGH As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtStaffNameGH As DataDynamics.ActiveReports.TextBox
    Private WithEvents lblTitleGH As DataDynamics.ActiveReports.Label
    Private WithEvents txtStaffCdGF As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtStaffNameGF As DataDynamics.ActiveReports.TextBox
    Private WithEvents lblTitle2 As DataDynamics.ActiveReports.Label
    Private WithEvents Label4 As DataDynamics.ActiveReports.Label
    Private WithEvents Label5 As DataDynamics.ActiveReports.Label
    Private WithEvents Label6 As DataDynamics.ActiveReports.Label
    Private WithEvents Label11 As DataDynamics.ActiveReports.Label
    Private WithEvents Label13 As DataDynamics.ActiveReports.Label
    Private WithEvents Label14 As DataDynamics.ActiveReports.Label
    Private WithEvents Label15 As DataDynamics.ActiveReports.Label
    Private WithEvents Label16 As DataDynamics.ActiveReports.Label
    Private WithEvents Label17 As DataDynamics.ActiveReports.Label
    Private WithEvents txtFuzokuhinTaxRitsu As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtFusokuGenkaTotal As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtTokubetsuTaxRitsu As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtFusokuGenkaTotalT As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtTaxHasuShori As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtTaxHoho As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label18 As DataDynamics.ActiveReports.Label
    Private WithEvents Label8 As DataDynamics.ActiveReports.Label
    Private WithEvents Label12 As DataDynamics.ActiveReports.Label
    Private WithEvents lblShohiyoHiKazeiTotalKin As DataDynamics.ActiveReports.Label
    Private WithEvents lblShohiyoHiKazeiTotalKinRF As DataDynamics.ActiveReports.Label
    Private WithEvents lblShohiyoHiKazeiTotalKinGF As DataDynamics.ActiveReports.Label
    Private WithEvents Label19 As DataDynamics.ActiveReports.Label
    Private WithEvents txtShohiyoHiKazeiTotalKin As DataDynamics.ActiveReports.TextBox

#Region "private変数宣言"

    ''' <summary>
    ''' Row counter; with no initializer it starts at 0 in each new report instance.
    ''' </summary>
    Private m_iRow As Integer              'ｸﾞﾘｯﾄﾞの行数用

    ''' <summary>
    ''' Holds only a connection reference: nothing in this declaration opens or closes it, and the
    ''' Dispose override above leaves it alone.
    ''' </summary>
    Private Obj_m_cnn As OleDbConnection 'DBコネクションオブジェクト

    ''' <summary>
    ''' Output setting for notes; it stays 0 until some code assigns it.
    ''' </summary>
    Private ObjIntNoteOutPut As Integer '備考出力

#End Region

#Region "仕入金額計算用"
    ''' <summary>
    ''' Report-wide totals are kept as pairs of tax-included and tax-excluded Doubles; they start at
    ''' 0 per report instance, and no code in this class resets them.
    ''' </summary>
    Private ObjDblShirePriceIncTax As Double    '仕入金額 税込み
    Private ObjDblShirePriceNonTax As Double    '仕入金額 税抜き
    Private ObjDblSaledPriceIncTax As Double    '販売金額 税込み
    Private ObjDblSaledPriceNonTax As Double    '販売金額 税抜き
    ''' <summary>
    ''' Gross profit has its own stored pair instead of being worked out when displayed, so it must
    ''' be updated alongside the purchase and sale pairs for the totals to stay consistent.
    ''' </summary>
    Private ObjDblArariPriceIncTax As Double    '粗利金額 税込み
    Private ObjDblArariPriceNonTax As Double    '粗利金額 税抜き
    ''' <summary>
    ''' The taxable total is the only amount here with a single field rather than an
    ''' included/excluded pair.
    ''' </summary>
    Private ObjDblShohiyoHiKazeiTotalKin As Double    '消費税課税合計金額
#End Region

#Region "グループ用仕入金額計算用"
    ''' <summary>
    ''' Group-level copies of the fields above, carrying the same names with a Grp suffix, so a
    ''' group subtotal and the grand total can build up at once without overwriting each other.
    ''' </summary>
    Private ObjDblShirePriceIncTaxGrp As Double    '仕入金額 税込み
    Private ObjDblShirePriceNonTaxGrp As Double    '仕入金額 税抜き
    Private ObjDblSaledPriceIncTaxGrp As Double    '販売金額 税込み
    Private ObjDblSaledPriceNonTaxGrp As Double    '販売金額 税抜き
    Private ObjDblArariPriceIncTaxGrp As Double    '粗利金額 税込み
    Private ObjDblArariPriceNonTaxGrp As Double    '粗利金額 税抜き
    Private ObjDblShohiyoHiKazeiTotalKinGrp As Double    '消費税課税合計金額
#End Region

#Region "改頁用"
    ''' <summary>
    ''' Boolean used for page breaking between groups; it defaults to False until assigned.
    ''' </summary>
    Private ObjGrpBrakeUmu As Boolean
#End Region

End Class
