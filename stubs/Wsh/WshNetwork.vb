' Stand-in for the COM object WScript.Network (Windows Script Host), which Mono cannot create: only the
' SetDefaultPrinter that MjComPrinter.P_PrinterSetUsing calls late-bound, over CUPS.
''' <summary>
''' SetDefaultPrinter fails for a printer that is not installed, as on Windows; otherwise it makes the printer this
''' process's default (libcups reads the PRINTER variable), and reading the printer list makes Mono read the default again.
''' </summary>
Public Class WshNetworkCups
    Public Sub SetDefaultPrinter(ByVal InStrPrinterName As String)
        If Not New System.Collections.ArrayList(System.Drawing.Printing.PrinterSettings.InstalledPrinters).Contains(InStrPrinterName) Then Throw New ArgumentException(InStrPrinterName)
        Environment.SetEnvironmentVariable("PRINTER", InStrPrinterName)
        Dim IntCount As Integer = System.Drawing.Printing.PrinterSettings.InstalledPrinters.Count
    End Sub
End Class
