Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit
Imports HAN00030

''' <summary>
''' The slip jobs of HAN00030: frm_Main builds the preview for the report type HAN00010 passes (x1 一般 RptHANA4WP2,
''' x2 整備 RptHANA4WP, x3 一般:車両付 RptHANA4WP3, run on TEMP\TempDat1.mdb), F5 prints it, and after the print the
''' order's print date is written back to TblDtOrderMain (product kind 4).
''' </summary>
Public Class ReportTests

    Private Shared Sub S_Call(ByVal f As frm_Main, ByVal InStrName As String, ParamArray args() As Object)
        GetType(frm_Main).GetMethod(InStrName, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, args)
    End Sub

    ''' <summary>F5 as the user presses it (the print dialog, where a printer shows one, answered OK).</summary>
    Private Shared Sub S_PressF5(ByVal f As frm_Main)
        SlipData.PressAnsweringPrintDialog(Sub() S_Call(f, "frm_Main_KeyDown", f, New KeyEventArgs(Keys.F5)))
    End Sub

    Private Shared Function P_MakeView() As frm_Main
        Dim f As New frm_Main
        S_Call(f, "S_MakeReortView")
        Return f
    End Function

    <Theory>
    <InlineData(11, "御見積書", "単価", False)>
    <InlineData(22, "御請求書", "技術料", True)>
    <InlineData(33, "納品書", "単価", True)>
    Public Sub Preview_ShowsTheTypesReportWithCustomerLinesAndTotal(ByVal InIntType As Integer, ByVal InStrTitle As String, ByVal InStrColumn As String, ByVal InBlnVehicle As Boolean)
        Using d As New SlipData(InIntType, 4)
            Dim f = P_MakeView()
            Dim StrText As String = String.Join(vbLf, f.Viewer1.Document.Pages.Select(Function(p) p.Text))
            Assert.Equal(1, f.Viewer1.Document.Pages.Count)
            Assert.Contains(InStrTitle, StrText)
            Assert.Contains("P.1/1", StrText)
            Assert.Contains("株式会社テスト顧客 御中", StrText)
            Assert.Contains("エンジンオイル交換", StrText)
            Assert.Contains("タイヤ交換", StrText)
            Assert.Contains("\14,300", StrText)
            '帳票種別で選ばれた帳票：x1 一般（単価の列、車両欄なし）、x2 整備（部品代・技術料の列、車両欄）、x3 一般:車両付
            Assert.Contains(InStrColumn, StrText)
            Assert.Equal(InBlnVehicle, StrText.Contains("車名"))
        End Using
    End Sub

    <Fact>
    Public Sub VehicleEstimate_PrintsThePlateNumber()
        Using d As New SlipData(13, 4)
            d.Exec("TEMP\TempDat1.mdb", "UPDATE TmpRptHANA4WPMain SET TorokuNo='品川 300 あ 12-34'")
            Dim StrText As String = String.Join(vbLf, P_MakeView().Viewer1.Document.Pages.Select(Function(p) p.Text))
            '一般:車両付 (RptHANA4WP3) の登録番号欄
            Assert.Contains("品川 300 あ 12-34", StrText)
        End Using
    End Sub

    <Theory>
    <InlineData(11, "DatePrintEstimate")>
    <InlineData(22, "DatePrintSeikyusho")>
    <InlineData(32, "DatePrintNohinsho")>
    Public Sub F5Print_WritesThePrintDateOfThePrintedOrder(ByVal InIntType As Integer, ByVal InStrField As String)
        Using d As New SlipData(InIntType, 4)
            Dim f = P_MakeView()
            S_PressF5(f)
            '製品種別 4 は TblDtOrderMain
            Assert.Equal(Format(Now, "yyyy/MM/dd"), Left(d.Scalar("SELECT " & InStrField & " FROM TblDtOrderMain WHERE OrderNo=" & SlipData.OrderNo).ToString, 10))
            Assert.True(IsDBNull(d.Scalar("SELECT " & InStrField & " FROM TblDtOrderHanMain WHERE OrderNo=" & SlipData.OrderNo)))
        End Using
    End Sub
End Class
