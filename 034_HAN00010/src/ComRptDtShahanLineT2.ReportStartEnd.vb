Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Public Class ComRptDtShahanLineT2
    Inherits DataDynamics.ActiveReports.ActiveReport3

    ''' <summary>
    ''' ObjRdr holds the reader opened in ReportStart until ReportEnd closes it. It stays Nothing
    ''' when no SQL was given.
    ''' </summary>
    Private ObjRdr As OleDbDataReader

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' データソース：ComFrmDtShahanLine が PubStrCtrl002 に作った SQL の結果
    ''' </summary>
    Private Sub ComRptDtShahanLineT2_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        Dim ObjCmd As OleDbCommand

        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Landscape

        ' Appending a space before Trim lets a Nothing PubStrCtrl002 compare as empty. With no
        ' SQL, this handler sets no DataSource.
        If Trim(PubStrCtrl002 & Space(1)) <> "" Then
            ObjCmd = New OleDbCommand(PubStrCtrl002, ComMjOLE.PubCnDat)
            ' The reader runs on the shared connection ComMjOLE.PubCnDat, which must already be
            ' open because this handler never opens it.
            ObjRdr = ObjCmd.ExecuteReader()
            Me.DataSource = ObjRdr
        End If

        '項目と列の対応(列名と同じ名前の項目)
        txtOrderNo.DataField = "OrderNo"
        ' Each DataField must match a column name returned by the SQL exactly.
        txtDateEstimate.DataField = "DateEstimate"
        txtDateOrder.DataField = "DateOrder"
        txtCustomerName.DataField = "CutomerName"
        txtCarName.DataField = "CarName"
        txtCarKindNm.DataField = "CarKindNm"
        txtShadaiBango.DataField = "ShadaiBango"
        txtStaffName.DataField = "StaffName"
        ' StaffName also feeds the group header and footer text boxes, which the group Format
        ' handlers use to build the group titles and subtotal labels.
        txtStaffNameGH.DataField = "StaffName"
        txtStaffNameGF.DataField = "StaffName"
        txtAll_TotalKin.DataField = "All_TotalKin"
        txtTaxTotalKin.DataField = "TaxTotalKin"
        txtPayAllKin.DataField = "PayAllKin"
        txtShirePrice.DataField = "ShirePrice"
        txtShireTax.DataField = "ShireTax"
        txtShireKbn.DataField = "ShireKbn"
        txtShohiyoHiKazeiTotalKin.DataField = "ShohiyoHiKazeiTotalKin"
        txtFuzokuhinTaxRitsu.DataField = "FuzokuhinTaxRitsu"
        txtTokubetsuTaxRitsu.DataField = "TokubetsuTaxRitsu"
        txtTaxHasuShori.DataField = "TaxHasuShori"
        txtTaxHoho.DataField = "TaxHoho"

        If PubBlnDemo = True Then
            lblTitle.Text = lblTitle.Text & "(評価版)"
        End If
    End Sub

    Private Sub ComRptDtShahanLineT2_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportEnd
        ' The Nothing check keeps ReportEnd from failing when no reader was opened, and clearing
        ' the field leaves no closed reader behind for a later run.
        If ObjRdr IsNot Nothing Then
            ObjRdr.Close()
            ObjRdr = Nothing
        End If
    End Sub

End Class
