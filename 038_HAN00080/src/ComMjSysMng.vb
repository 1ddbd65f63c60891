' Queries WMI's Win32_OperatingSystem class and returns the OS caption, shortened, joined with its
' version by a colon.
Option Compare Text
Module ComMjSysMng
    ''' -----------------------------------------------------------------------------
    ''' PROCEDURE   : P_GetWindowsVersionWMI
    ''' -----------------------------------------------------------------------------
    Public Function P_GetWindowsVersionWMI() As String
        Dim Version_name As String

        ' === 初期処理 ===
        P_GetWindowsVersionWMI = ""

        Dim objCls As New System.Management.ManagementClass("Win32_OperatingSystem")
        Dim objCol As System.Management.ManagementObjectCollection
        Try
            ' WMI を利用して OS 情報を取得する
            objCol = objCls.GetInstances()
            Dim objMng As System.Management.ManagementObject
            ' Each instance overwrites the result, so the last one enumerated is returned.
            For Each objMng In objCol

                Version_name = objMng("Caption")
                ' OS名を縮める
                Version_name = Replace(Version_name, "Microsoft Windows", "MsWin")
                ' For example, a caption "Microsoft Windows 10 Professional" becomes "MsWin 10
                ' Pro", and the version is then appended after a colon.
                Version_name = Replace(Version_name, "Professional", "Pro")
                Version_name = Version_name & ":" & objMng("Version")
                P_GetWindowsVersionWMI = Version_name
            Next

            'UPGRADE_NOTE: オブジェクト objCol を解放します。 詳細は 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"' をクリックしてください。
            'UPGRADE_NOTE: オブジェクト objCls を解放します。 詳細は 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"' をクリックしてください。

        Catch ex As Exception
        Finally
            ' Runs even on failure; objCol is still Nothing if GetInstances threw, hence the
            ' check.
            If Not objCol Is Nothing Then objCol.Dispose()
            If Not objCls Is Nothing Then objCls.Dispose()
        End Try

    End Function

End Module
