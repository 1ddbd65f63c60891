Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit
Imports InvoiceReports

''' <summary>
''' The slip jobs of HAN00040 (InvoiceReports): frm_Main builds the preview for the report type (its own
''' S_MakeReortView: the report chosen for the type, run on TEMP\TempDat1.mdb), and F5 prints it; after the print the
''' order's print date is written back (onEndPrint → S_UpdateHanbaiPrintDate).
''' </summary>
Public Class ReportTests

    Private Shared Sub S_Call(ByVal f As frm_Main, ByVal InStrName As String, ParamArray args() As Object)
        GetType(frm_Main).GetMethod(InStrName, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, args)
    End Sub

    ''' <summary>frm_Main's preview for the type (framed = margine.ini RPT_TYPE &lt;&gt; "0", read in Load).</summary>
    Private Shared Function P_MakeView(ByVal InBlnFramed As Boolean) As frm_Main
        Dim f As New frm_Main
        GetType(frm_Main).GetField("ObjBlnWakutsuki", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f, InBlnFramed)
        S_Call(f, "S_MakeReortView")
        Return f
    End Function

    ''' <summary>F5 as the user presses it (the print dialog, where a printer shows one, answered OK).</summary>
    Private Shared Sub S_PressF5(ByVal f As frm_Main)
        SlipData.PressAnsweringPrintDialog(Sub() S_Call(f, "frm_Main_KeyDown", f, New KeyEventArgs(Keys.F5)))
    End Sub

    Private Shared Function P_PagesText(ByVal f As frm_Main) As String
        Return String.Join(vbLf, f.Viewer1.Document.Pages.Select(Function(p) p.Text))
    End Function

    <Theory>
    <InlineData(101, False, "お見積書")>
    <InlineData(102, True, "御請求書")>
    <InlineData(122, False, "御請求書")>
    <InlineData(204, False, "納品書")>
    <InlineData(202, True, "御請求書")>
    <InlineData(224, False, "納品書")>
    Public Sub Preview_ShowsTitleCustomerLinesAndTotal(ByVal InIntType As Integer, ByVal InBlnFramed As Boolean, ByVal InStrTitle As String)
        Using d As New SlipData(InIntType)
            Dim f = P_MakeView(InBlnFramed)
            Dim StrText As String = P_PagesText(f)
            Assert.Equal(1, f.Viewer1.Document.Pages.Count)
            Assert.Contains(InStrTitle, StrText)
            Assert.Contains("P.1/1", StrText)
            Assert.Contains("株式会社テスト顧客 御中", StrText)
            Assert.Contains("エンジンオイル交換", StrText)
            Assert.Contains("タイヤ交換", StrText)
            Assert.Contains("\14,300", StrText)
        End Using
    End Sub

    <Theory>
    <InlineData(101, "DatePrintEstimate")>
    <InlineData(104, "DatePrintNohinsho")>
    <InlineData(122, "DatePrintSeikyusho")>
    Public Sub F5Print_WritesThePrintDateOfThePrintedOrder(ByVal InIntType As Integer, ByVal InStrField As String)
        Using d As New SlipData(InIntType)
            Dim f = P_MakeView(False)
            S_PressF5(f)
            '製品種別 2 は TblDtOrderHanMain
            Assert.Equal(Format(Now, "yyyy/MM/dd"), Left(d.Scalar("SELECT " & InStrField & " FROM TblDtOrderHanMain WHERE OrderNo=" & SlipData.OrderNo).ToString, 10))
            Assert.True(IsDBNull(d.Scalar("SELECT " & InStrField & " FROM TblDtOrderMain WHERE OrderNo=" & SlipData.OrderNo)))
        End Using
    End Sub

    ''' <summary>The margins the print-settings dialog saves (MjComPrinter.P_PrinterPutOfSetting, margine.ini) are what the
    ''' report reads back in its ReportStart for its type: top and left in millimetres.</summary>
    <Fact>
    Public Sub PrintSettings_SavedMarginsAreReadBackByTheReport()
        Using d As New SlipData(102)
            ComMjVariable.PubDblTopMargine = 20
            ComMjVariable.PubDblLeftMargine = 12
            MjComPrinter.P_PrinterPutOfSetting("102", False)
            ComMjVariable.PubDblTopMargine = 0
            ComMjVariable.PubDblLeftMargine = 0
            Dim rpt As New InvoiceReport
            rpt.Run(False)
            Assert.Equal(20 * 0.03937, rpt.PageSettings.Margins.Top, 3)
            Assert.Equal(12 * 0.03937, rpt.PageSettings.Margins.Left, 3)
        End Using
    End Sub

    <Fact>
    Public Sub F5Print_BulkBillTypesWriteNoPrintDate()
        Using d As New SlipData(202)
            Dim f = P_MakeView(False)
            S_PressF5(f)
            Assert.True(IsDBNull(d.Scalar("SELECT DatePrintSeikyusho FROM TblDtOrderHanMain WHERE OrderNo=" & SlipData.OrderNo)))
        End Using
    End Sub
End Class
