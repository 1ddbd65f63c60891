' Reads the operating system's caption and version through WMI's Win32_OperatingSystem class and
' returns them as one short string. Any error is swallowed and gives an empty result.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Management
Module ComMjSysMng

    '---------------------------------------------------------------------------
    '   Windowsƒo[ƒWƒ‡ƒ“î•ñ‚Ìæ“¾
    '   Œ»Ý‚Ídll‚Í—p‚¢‚È‚¢B
    '   WMI‚Å‚Ì•Ï‰»‚ð—{‚³‚¹‚é‚±‚Æ‚É‚µ‚½‚¢
    '---------------------------------------------------------------------------
    '   ‚»‚Ì‘¼î•ñ
    '        1)  Windows‚ÌŠÔˆá‚¢ì‹Æ
    '            http://support.microsoft.com/kb/320092
    '---------------------------------------------------------------------------
    Function P_GetWindowsVersionWMI() As String

        ' Stays empty if the query throws or yields no instances.
        Dim sRtnBf As String = ""
        Dim sBf As String

        Dim oManagementClass As New System.Management.ManagementClass("Win32_OperatingSystem")
        Dim oManagementObjectCollection As System.Management.ManagementObjectCollection
        Try
            '   WindowsOS‚ÌŽæ“¾
            oManagementObjectCollection = oManagementClass.GetInstances

            For Each oMbj As System.Management.ManagementObject In oManagementObjectCollection

                sBf = CStr(oMbj.Item("Caption"))
                ' For example, "Microsoft Windows 10 Professional" becomes "MsWin 10 Pro", and
                ' then ":" plus the Version property is appended.
                sBf = Replace(sBf, "Microsoft Windows", "MsWin")
                sBf = Replace(sBf, "Professional", "Pro")
                sBf = sBf & ":" & oMbj.Item("Version")

                ' Each instance overwrites the result, so the last one returned wins.
                sRtnBf = sBf

            Next

        Catch ex As Exception

        Finally
            ' Stays Nothing when GetInstances throws, hence the check before Dispose.
            If Not oManagementObjectCollection Is Nothing Then oManagementObjectCollection.Dispose()
            If Not oManagementClass Is Nothing Then oManagementClass.Dispose()
        End Try

        Return sRtnBf

    End Function

End Module
