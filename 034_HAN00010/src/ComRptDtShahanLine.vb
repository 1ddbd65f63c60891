' Declares the ActiveReports 3 report class: a Dispose override, the report's sections and
' controls, and private fields for a row counter, an OleDb connection, a few flags and running
' totals. Each section and control is held in a WithEvents field, so it can be the source of
' Handles-based event handlers. The running totals come in tax-included and tax-excluded pairs for
' three amounts. Each pair exists once for the whole report and once with a Grp suffix for the
' current group.
Imports System
Imports System.Drawing.Printing
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ComRptDtShahanLine
    Inherits DataDynamics.ActiveReports.ActiveReport3

#Region "<< 非共有変数 >>"
    ''' <summary>
    ''' Passes the disposing flag straight to ActiveReport3 and adds no cleanup of its own, so only
    ''' the base report's resources are released here; the OleDb connection field below is not
    ''' closed by this method.
    ''' </summary>
    Protected Overrides Overloads Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

#Region "Designer"

    ''' <summary>
    ''' ActiveReports renders the page header and footer on every page and the Detail section once
    ''' per data record, so per-record controls belong in Detail.
    ''' </summary>
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
    ''' <summary>
    ''' Labels and text boxes placed in the sections; Friend access lets other code in the same
    ''' assembly read or set their values.
    ''' </summary>
    Friend WithEvents Category As DataDynamics.ActiveReports.Label
    Friend WithEvents Label1 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTitle As DataDynamics.ActiveReports.Label
    Friend WithEvents lblPages As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' A ReportInfo control shows report-level information such as the page number when the report
    ''' renders.
    ''' </summary>
    Friend WithEvents ReportInfo As DataDynamics.ActiveReports.ReportInfo
    Friend WithEvents Label3 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtSoHaikiryoView1 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtSoHaikiryo2 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtHaikiryoUnit1 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblDemo As DataDynamics.ActiveReports.Label
    Friend WithEvents Label9 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblSokoKyoriPH As DataDynamics.ActiveReports.Label
    Friend WithEvents txtGradeType As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDateShiire As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtShireKbn As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtSalePrice As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtSalePrice2 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtShirePrice As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtSoHaikiryo1 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtShireTax As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblCarName As DataDynamics.ActiveReports.Label
    Friend WithEvents lblDateEstimate As DataDynamics.ActiveReports.Label
    Friend WithEvents lblDateOrder As DataDynamics.ActiveReports.Label
    Friend WithEvents lblShirePrice As DataDynamics.ActiveReports.Label
    Friend WithEvents lblShahanPrice As DataDynamics.ActiveReports.Label
    Friend WithEvents txtDateOrder As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCarName As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPayAllKin As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCarKindNm As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblArari As DataDynamics.ActiveReports.Label
    Friend WithEvents lblDateShakenPH As DataDynamics.ActiveReports.Label
    Friend WithEvents txtCustomerName As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTaxTotalKin As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtGendokiKatashiki As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtSokoKyori As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtShadaiBango As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDateShaken As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDateEstimate As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtAll_TotalKin As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label2 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtOrderNo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label8 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label10 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtStaffName As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' Report header and footer print once, at the very start and end of the report, which makes
    ''' the footer the place for grand totals such as the RF-suffixed labels.
    ''' </summary>
    Friend WithEvents ReportHeader1 As DataDynamics.ActiveReports.ReportHeader
    Friend WithEvents ReportFooter1 As DataDynamics.ActiveReports.ReportFooter
    Friend WithEvents lblShirePriceRF As DataDynamics.ActiveReports.Label
    Friend WithEvents lblShahanPriceRF As DataDynamics.ActiveReports.Label
    Friend WithEvents lblArariRF As DataDynamics.ActiveReports.Label
    Friend WithEvents Label7 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Group header and footer wrap each group of detail records; the footer renders after the
    ''' group's last record, so the GF-suffixed labels can show totals for that group.
    ''' </summary>
    Friend WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Friend WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Friend WithEvents lblGrpFotInfo As DataDynamics.ActiveReports.Label
    Friend WithEvents lblShirePriceGF As DataDynamics.ActiveReports.Label
    Friend WithEvents lblShahanPriceGF As DataDynamics.ActiveReports.Label
    Friend WithEvents lblArariGF As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Staff code and name fields exist in both the group header (GH) and group footer (GF), so
    ''' each group's staff can be shown above and below its rows.
    ''' </summary>
    Friend WithEvents txtStaffCdGH As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtStaffNameGH As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblTitleGH As DataDynamics.ActiveReports.Label
    Friend WithEvents txtStaffCdGF As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtStaffNameGF As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblTitle2 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label4 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label5 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label6 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label11 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label12 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label13 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label14 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label15 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label16 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label17 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtFuzokuhinTaxRitsu As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtFusokuGenkaTotal As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTokubetsuTaxRitsu As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtFusokuGenkaTotalT As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTaxHasuShori As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTaxHoho As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label18 As DataDynamics.ActiveReports.Label

#End Region

#End Region

    ''' <summary>
    ''' Counts printed lines; it is Private and starts at zero like any Integer field.
    ''' </summary>
    Private m_iRow As Integer '印字行カウント用 
    ''' <summary>
    ''' OleDb connection held for the report's lifetime; Dispose does not touch it.
    ''' </summary>
    Dim Obj_m_cnn As System.Data.OleDb.OleDbConnection 'DBコネクション
    ''' <summary>
    ''' Integer field of the report instance; like every field here it starts at zero until
    ''' assigned.
    ''' </summary>
    Dim ObjIntNoteOutPut As Integer
    ''' <summary>
    ''' Report-wide totals: one tax-included and one tax-excluded Double for each of three amounts,
    ''' declared at class level so they persist across all Detail renders of one report run.
    ''' </summary>
    Dim ObjDblShirePriceIncTax As Double
    Dim ObjDblShirePriceNonTax As Double
    Dim ObjDblSaledPriceIncTax As Double
    Dim ObjDblSaledPriceNonTax As Double
    Dim ObjDblArariPriceIncTax As Double
    Dim ObjDblArariPriceNonTax As Double
    ''' <summary>
    ''' Group-level twins of the totals above; unlike the report-wide ones, they need resetting at
    ''' each group boundary, or a group's sum would also include the earlier groups.
    ''' </summary>
    Dim ObjDblShirePriceIncTaxGrp As Double
    Dim ObjDblShirePriceNonTaxGrp As Double
    Dim ObjDblSaledPriceIncTaxGrp As Double
    Dim ObjDblSaledPriceNonTaxGrp As Double
    Dim ObjDblArariPriceIncTaxGrp As Double
    Dim ObjDblArariPriceNonTaxGrp As Double
    ''' <summary>
    ''' Boolean flag stored on the report instance; it starts as False.
    ''' </summary>
    Dim ObjGrpBrakeUmu As Boolean
End Class
