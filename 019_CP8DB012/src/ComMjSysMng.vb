' Builds a short OS description by querying WMI's Win32_OperatingSystem class, abbreviating its
' caption and appending the version.
Option Compare Text
Option Explicit On

Module ComMjSysMng
    'OSバージョンを取得する（WMI使用） ver2.5
    Public Function P_GetWindowsVersionWMI() As String
        Dim s_ret As String = ""
        Dim str1 As String
        'Win32_OperatingSystemを参照するインスタンスを生成する
        Dim oClass As New System.Management.ManagementClass("Win32_OperatingSystem")
        Dim moc As System.Management.ManagementObjectCollection
        Try
            'Win32_OperatingSystemに含まれるインスタンス（オブジェクト）を取得する
            moc = oClass.GetInstances()
            Dim mo As System.Management.ManagementObject
            ' Each instance overwrites s_ret, so the last instance wins, and no instances leave it
            ' empty.
            For Each mo In moc
                str1 = CType(mo("Caption"), String)
                'OS情報
                str1 = Replace(str1, "Microsoft Windows", "MsWin")
                str1 = Replace(str1, "Professional", "Pro")
                ' For example, caption "Microsoft Windows 10 Professional" with version "10.0.1"
                ' becomes "MsWin 10 Pro:10.0.1".
                str1 = CType(str1 & ":" & mo("Version"), String) 'バージョン情報追加 ver2.5
                s_ret = str1
            Next
        Catch ex As Exception

        Finally
            'リソースを解放する
            If Not moc Is Nothing Then moc.Dispose()
            If Not oClass Is Nothing Then oClass.Dispose()
        End Try
        ' WMI errors are swallowed, so callers get an empty string rather than an exception.
        Return s_ret
    End Function

End Module
