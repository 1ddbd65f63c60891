' Asks WMI's Win32_OperatingSystem class for the Windows product name and returns it shortened and
' joined to the version by a colon, or an empty string on failure.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Management
Imports Microsoft.Win32
Imports System.Runtime.InteropServices

Module ComMjSysMng
    Public Function P_GetWindowsVersionWMI() As String
        Dim wcaption As String            'Windows製品名
        Dim wmiObj As ManagementClass     'WMIオブジェクト
        Dim objCol As ManagementObjectCollection

        Dim moObj As ManagementObject     'オブジェクト一覧
        Dim ex As Exception

        ' Preset result, returned unchanged if the query throws or yields no instances.
        P_GetWindowsVersionWMI = ""

        Try
            wmiObj = New ManagementClass("Win32_OperatingSystem")   'Win32_OperatingSystemオブジェクトを作成
            objCol = wmiObj.GetInstances                            'インスタンス取得
            ' Each instance overwrites the result, so the last one wins.
            For Each moObj In objCol
                wcaption = moObj.Item("Caption")
                ' Example: "Microsoft Windows 10 Professional" with version "10.0" becomes "MsWin
                ' 10 Pro:10.0".
                wcaption = Replace(wcaption, "Microsoft Windows", "MsWin")
                wcaption = Replace(wcaption, "Professional", "Pro")

                wcaption = wcaption & ":" & moObj.Item("Version")

                P_GetWindowsVersionWMI = wcaption

            Next
        Catch ex
        Finally
            ' Disposed on success and failure alike.
            If Not objCol Is Nothing Then objCol.Dispose()
            If Not wmiObj Is Nothing Then wmiObj.Dispose()
        End Try

    End Function
End Module
