' Reads the operating system's caption and version through WMI and returns them as one string,
' with a shortened caption, a colon, then the version.
Option Compare Text
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Management
Module ComMjSysMng

    'WMI을 사용하여 OSVersion과 Version를 구한다.
    '-------------------------------------------------------------------------------
    Function P_GetWindowsVersionWMI() As String
        '-------------------------------------------------------------------------------

        Dim strVer As String
        Dim wmi As ManagementClass
        Dim ManageObjs As ManagementObjectCollection
        Dim Manageobj As ManagementObject
        Dim ex As Exception

        ' Stays empty when the WMI query throws or returns no instances.
        P_GetWindowsVersionWMI = ""
        Try
            wmi = New ManagementClass("Win32_OperatingSystem")
            ManageObjs = wmi.GetInstances()
            ' Each pass overwrites the result, so if several instances are returned, the last one
            ' is the one kept.
            For Each Manageobj In ManageObjs
                strVer = Manageobj("Caption") 'OS 버전
                ' Replacement ignores case, so "Microsoft Windows 10 Professional" becomes "MsWin
                ' 10 Pro".
                strVer = Replace(strVer, "Microsoft Windows", "MsWin", , , vbTextCompare)
                strVer = Replace(strVer, "Professional", "Pro", , , vbTextCompare)
                strVer = strVer & ":" & Manageobj("Version") '버전
                P_GetWindowsVersionWMI = strVer

            Next
        Catch ex
        Finally
            ' Disposing in Finally releases the WMI objects even after an exception.
            If Not ManageObjs Is Nothing Then ManageObjs.Dispose()
            If Not wmi Is Nothing Then wmi.Dispose()
        End Try

    End Function

End Module
