' Reads the operating system's caption and version from WMI's Win32_OperatingSystem class and
' returns them as one short string. For example, the caption "Microsoft Windows XP Professional"
' becomes "MsWin XP Pro", and the version is appended after a colon.
Option Compare Text

Option Explicit On

Imports System.Management

Module ComMjSysMng

    '=================================================================================================
    '   [Ŕ]  Windows  WMIŔŻçµĽńé­ŰŘĹČ®é╣
    '         strOSįo░¬▓¦╬ËŻ║ OS
    '         ─J(MsWinXP Pro:5.1.2600)
    '=================================================================================================
    Public Function P_GetWindowsVersionWMI() As String
        Dim strOS As String = ""               '┬Â╚(OS)

        Dim objWMIService As New System.Management.ManagementClass("Win32_OperatingSystem")
        Dim objColl As System.Management.ManagementObjectCollection
        Try

            objColl = objWMIService.GetInstances()

            ' When several instances come back, each one overwrites strOS, so the last instance
            ' read is the one returned.
            For Each obj As System.Management.ManagementObject In objColl
                Dim strWork As String
                strWork = CStr(obj("Caption")) '─║ü▒├╩╬Ë ├Y─X
                strWork = Replace(strWork, "Microsoft Windows", "MsWin")
                strWork = Replace(strWork, "Professional", "Pro")
                strWork = strWork & ":" & obj("Version") '─║ü▒├╩╬Ë ├Y─X
                strOS = strWork
            Next obj

        Catch ex As System.Exception

        Finally
            ' objColl is still Nothing if GetInstances threw, so this check skips disposing it in
            ' that case.
            If Not objColl Is Nothing Then objColl.Dispose()
            If Not objWMIService Is Nothing Then objWMIService.Dispose()
        End Try

        ' Any failure is swallowed. The result stays "" when no instance was
        ' read.
        Return strOS
    End Function
End Module
