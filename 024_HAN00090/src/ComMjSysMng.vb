' Asks WMI's Win32_OperatingSystem class for the Windows caption and version number and returns
' them as "caption:version", with the caption shortened; if anything throws, it returns what was
' built before the failure, which is empty if nothing was.
Option Compare Text
Option Strict Off
Option Explicit On


Imports System.Management
Module ComMjSysMng
#Region "Windowsバージョン取得"
    '=========================================================
    'Windowsバージョン取得　WMI利用
    '=========================================================
    Public Function P_GetWindowsVersionWMI() As String
        P_GetWindowsVersionWMI = ""
        Dim strwork As String = ""
        Dim c As New System.Management.ManagementClass("Win32_OperatingSystem")
        Dim moc As System.Management.ManagementObjectCollection
        Try
            moc = c.GetInstances()
            Dim m As System.Management.ManagementObject
            ' When several instances come back, each overwrites the result, so the last one wins.
            For Each m In moc
                strwork = CStr(m("Caption"))
                strwork = Replace(strwork, "Microsoft Windows", "MsWin")
                strwork = Replace(strwork, "Professional", "Pro")
                strwork = CStr(strwork & ":" & m("Version"))
                P_GetWindowsVersionWMI = strwork
            Next
        Catch ex As Exception

        Finally
            ' moc stays Nothing when GetInstances throws, so this check keeps Dispose from being
            ' called on Nothing.
            If Not moc Is Nothing Then moc.Dispose()
            If Not c Is Nothing Then c.Dispose()
        End Try
        Return P_GetWindowsVersionWMI
    End Function
#End Region

End Module
