' Queries WMI's Win32_OperatingSystem class for the OS caption and version, shortens the caption,
' and returns "caption:version".
Option Compare Text
Option Strict Off
Imports System.Management
Module WindowsVersionInfo

    '********************************************************************************
    '機能：OSのバージョンを取得する
    '引数：なし
    '戻値：OSのバージョン
    '********************************************************************************
    Public Function P_GetWindowsVersionWMI() As String

        ' Stays empty if WMI throws before any instance is read, because the Catch discards the
        ' error.
        Dim str As String = ""

        Try
            Dim objOSs As New ManagementClass("Win32_OperatingSystem")
            Dim objOSc As ManagementObjectCollection
            objOSc = objOSs.GetInstances()

            For Each objOS As ManagementObject In objOSc
                Dim strName As String
                strName = CStr(objOS("Caption"))
                '"Microsoft Windows ～ ～" の文字列を MsWin ～ ～になる
                strName = Replace(strName, "Microsoft Windows", "MsWin", , , CompareMethod.Text)
                ' Case-insensitive replacement; for example "Microsoft Windows 10 Professional"
                ' with version 10.0.19045 becomes "MsWin 10 Pro:10.0.19045".
                strName = Replace(strName, "Professional", "Pro", , , CompareMethod.Text)
                strName = strName & ":" & objOS("Version")
                ' If several instances are returned, the last one overwrites earlier results.
                str = strName
            Next objOS

            objOSc.Dispose()
            objOSs.Dispose()

        Catch ex As Exception
        End Try

        Return str

    End Function
End Module
