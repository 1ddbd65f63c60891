' Reads the operating system's caption and version through WMI and returns them as one shortened
' string, with an empty string on any failure.
Option Compare Text

Imports System.Management

Module ComMjSysMng
    Function P_GetWindowsVersionWMI() As String
        '------------------------------------------------------------------------------------------------
        ' [機能] WMIオブジェクトよりWindowsのバージョンを取得
        ' [戻値] バージョン
        '------------------------------------------------------------------------------------------------
        Dim W_Version As String = ""
        Dim W_Caption As String
        Dim W_Mc As ManagementClass
        Dim W_Moc As ManagementObjectCollection
        Try
            W_Mc =
                new ManagementClass("Win32_OperatingSystem")
            W_Moc = W_Mc.GetInstances()
            Dim W_Mo As ManagementObject
            ' When several instances come back, each overwrites the result, so the last one wins.
            For Each W_Mo In W_Moc
                W_Caption = CStr(W_Mo.Item("Caption"))
                ' For example, "Microsoft Windows 10 Professional" becomes "MsWin 10 Pro", and
                ' then a colon and the Version value are appended.
                W_Caption = Replace(W_Caption, "Microsoft Windows", "MsWin")
                W_Caption = Replace(W_Caption, "Professional", "Pro")
                W_Caption = W_Caption & ":" & W_Mo.Item("Version")
                W_Version = W_Caption
            Next
        Catch ex As Exception

        Finally
            ' Either object is still Nothing if construction or GetInstances throws, hence the
            ' checks.
            If Not W_Moc Is Nothing Then W_Moc.Dispose()
            If Not W_Mc Is Nothing Then W_Mc.Dispose()
        End Try
        ' Stays empty when WMI fails, because the exception is swallowed.
        Return W_Version
    End Function

End Module
