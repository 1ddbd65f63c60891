' Queries WMI's Win32_OperatingSystem class and returns its caption, shortened, joined to the
' version number, or an empty string when the query fails.
Option Compare Text

Imports System.Management

Module ComMjSysMng

    ' *******************************************************************************
    '   Function : Function P_GetWindowsVersionWMI() As String
    '
    '   Purpose  : OS caption and version from Win32_OperatingSystem
    ' *******************************************************************************
    Public Function P_GetWindowsVersionWMI() As String
        ' Stays empty if the query throws or finds no instance.
        Dim S_Version As String = ""
        Dim strOsVersion As String
        Dim objClass As ManagementClass
        Dim objInstances As ManagementObjectCollection
        Dim objInstance As ManagementObject

        Try
            objClass = New ManagementClass("Win32_OperatingSystem")
            objInstances = objClass.GetInstances()
            ' Each instance overwrites S_Version, so the last one read wins.
            For Each objInstance In objInstances
                strOsVersion = objInstance.Item("Caption")
                ' Count -1 replaces every match, ignoring case, so "Microsoft Windows 10
                ' Professional" becomes "MsWin 10 Pro".
                strOsVersion = Replace(strOsVersion, "Microsoft Windows", "MsWin", 1, -1, CompareMethod.Text)
                strOsVersion = Replace(strOsVersion, "Professional", "Pro", 1, -1, CompareMethod.Text)
                ' Appends ":" and the Version property, giving "MsWin 10 Pro:" followed by the
                ' version.
                strOsVersion = strOsVersion & ":" & objInstance.Item("Version")
                S_Version = strOsVersion
            Next

        Catch ex As Exception

        Finally
            ' The checks cover a failure before either object was assigned.
            If Not objInstances Is Nothing Then objInstances.Dispose()
            If Not objClass Is Nothing Then objClass.Dispose()
        End Try

        Return S_Version
    End Function

End Module
