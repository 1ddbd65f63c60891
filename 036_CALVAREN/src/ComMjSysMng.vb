' Reads the operating system's name and version through WMI and returns them as one shortened
' "Caption:Version" string, or an empty string if the query fails.
Option Compare Text
Option Explicit On

Imports Microsoft.Win32
Imports System.Management

Module ComMjSysMng

    '************************************************************************************************
    '* 機能         WMI経由でOSの種類とバージョン情報を取得する
    '*
    '* 戻り値       OSバージョン情報(取得できない場合は空文字)
    '*
    '* 備考         
    '************************************************************************************************
    Public Function P_GetWindowsVersionWMI() As String
        Dim mc As ManagementClass
        Dim moc As ManagementObjectCollection
        Dim mo As ManagementObject
        Dim Ret As String = ""
        Dim W_STR As String
        Dim e As Exception
        Try
            mc = New ManagementClass("Win32_OperatingSystem")
            moc = mc.GetInstances()
            For Each mo In moc
                W_STR = mo("Caption")   'OS種類
                ' Count -1 replaces every match, case-insensitively, so "Microsoft Windows 10
                ' Professional" becomes "MsWin 10 Pro".
                W_STR = Replace(W_STR, "Microsoft Windows", "MsWin", , -1, CompareMethod.Text)
                W_STR = Replace(W_STR, "Professional", "Pro", , -1, CompareMethod.Text)
                W_STR = (W_STR & ":") & mo("Version")                   'OS種類
                ' Ret is overwritten on each pass, so if several instances come back, the last one
                ' is returned.
                Ret = W_STR
            Next
        Catch e
            '何もしない
        Finally
            ' Checked for Nothing because an exception can occur before either object is assigned.
            If Not moc Is Nothing Then moc.Dispose()
            If Not mc Is Nothing Then mc.Dispose()
        End Try
        Return Ret
    End Function

End Module
