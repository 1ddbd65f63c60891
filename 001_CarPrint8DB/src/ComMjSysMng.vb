' Reads the operating system caption and version through WMI and returns them as one shortened
' "caption:version" string, or an empty string if nothing is read.
Option Compare Text
Option Explicit On
Imports System.Management

Module ComMjSysMng

    Public Function P_GetWindowsVersionWMI() As String
        ' --------------------------------------------------------------
        ' Desc: Returns the Windows caption and version
        P_GetWindowsVersionWMI = ""

        Dim objMos As ManagementClass
        Dim objMoc As ManagementObjectCollection
        Dim objMo As ManagementObject

        ' Any WMI error is swallowed, so the empty string set above stays the result.
        Try
            objMos = New ManagementClass("Win32_OperatingSystem")
            objMoc = objMos.GetInstances
            ' Each instance overwrites the result, so the last one enumerated is kept.
            For Each objMo In objMoc
                Dim buf1 As String = CStr(objMo.Item("Caption"))
                buf1 = Replace(buf1, "Microsoft Windows", "MsWin")
                buf1 = Replace(buf1, "Professional", "Pro")
                ' For example, a caption of "Microsoft Windows X Professional" becomes "MsWin X
                ' Pro", then a colon and the version are appended.
                buf1 = CStr(buf1 & ":" & objMo.Item("Version"))
                P_GetWindowsVersionWMI = buf1
            Next
        Catch ex As Exception
        Finally
            ' Either object is still Nothing if the query failed before it was assigned, so each
            ' is checked before disposing.
            If Not objMoc Is Nothing Then objMoc.Dispose()
            If Not objMos Is Nothing Then objMos.Dispose()
        End Try

    End Function

End Module
