Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ComRptDtZaikoCarMfLine
    Inherits DataDynamics.ActiveReports.ActiveReport3
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
    Friend WithEvents lblTitle As DataDynamics.ActiveReports.Label
    Friend WithEvents lblPages As DataDynamics.ActiveReports.Label
    Friend WithEvents ReportInfo As DataDynamics.ActiveReports.ReportInfo
    Friend WithEvents txtHaikiryoUnit2 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtSoHaikiryoView2 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtHensokuki As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtShonenNen As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtShonenGengo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtShonenTuki As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtSoHaikiryoView1 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtSoHaikiryo2 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtHaikiryoUnit1 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblDemo As DataDynamics.ActiveReports.Label
    Friend WithEvents txtGradeType As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtOrderNo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDateShiire As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtShireKbn As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtSalePrice As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtSalePrice2 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtShirePrice As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtSoHaikiryo1 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtShireTax As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblDateShiire As DataDynamics.ActiveReports.Label
    Friend WithEvents lblCarName As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKatashiki As DataDynamics.ActiveReports.Label
    Friend WithEvents lblGendokiKatashiki As DataDynamics.ActiveReports.Label
    Friend WithEvents lblShadaiBango As DataDynamics.ActiveReports.Label
    Friend WithEvents lblShirePrice As DataDynamics.ActiveReports.Label
    Friend WithEvents lblSokoKyori As DataDynamics.ActiveReports.Label
    Friend WithEvents lblCustCarIdKey As DataDynamics.ActiveReports.Label
    Friend WithEvents lblBodyColor As DataDynamics.ActiveReports.Label
    Friend WithEvents lblHensokuki As DataDynamics.ActiveReports.Label
    Friend WithEvents lblNotes As DataDynamics.ActiveReports.Label
    Friend WithEvents txtDateOrder As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCarName As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtBodyColor As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCarKindNm As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblDateShaken As DataDynamics.ActiveReports.Label
    Friend WithEvents txtSokoKyoriShiire As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTelNo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCityName As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPrefName As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCustCarIdKey As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblGradeType As DataDynamics.ActiveReports.Label
    Friend WithEvents txtNotes As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblHaikiryo As DataDynamics.ActiveReports.Label
    Friend WithEvents lblHatsuToroku As DataDynamics.ActiveReports.Label
    Friend WithEvents lblSalePrice As DataDynamics.ActiveReports.Label
    Friend WithEvents txtKatashiki As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtGendokiKatashiki As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtSokoKyori As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtShadaiBango As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDateShaken As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTaxTotalKin As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDateEstimate As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtAll_TotalKin As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblDateInfo As DataDynamics.ActiveReports.Label
    Private m_iRow As Integer
    Private Obj_m_cnn As System.Data.OleDb.OleDbConnection
    Private ObjIntNoteOutPut As Integer

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
End Class
