' Reads the operating system's display name and version through WMI and returns them as one
' shortened "caption:version" string, or an empty string if the query fails. The WMI objects are
' released in Finally whether or not the query succeeds.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Management
Module ComMjSysMng

    'Windowsのバージョンを取得する（Windows Management Instrumention)
    Public Function P_GetWindowsVersionWMI() As String

        ' Stays empty when GetInstances throws or returns no instances, because the Catch swallows
        ' the error.
        Dim _ReturnVersion As String = ""
        Dim _Hensu As String

        Dim searcher As New ManagementClass("Win32_OperatingSystem")
        Dim crf As ManagementObjectCollection
        Try

            crf = searcher.GetInstances

            ' Each instance overwrites the result, so the last instance wins.
            For Each kanri As ManagementObject In crf

                '表示名取得
                '"Microsoft Windows XP Professional"といった文字列が取得できるので
                '無駄な部分を削除する

                _Hensu = CStr(kanri("Caption"))
                ' For example, "Microsoft Windows XP Professional" becomes "MsWin XP Pro", and the
                ' version is then appended after a colon.
                _Hensu = Replace(_Hensu, "Microsoft Windows", "MsWin")
                _Hensu = Replace(_Hensu, "Professional", "Pro")

                'バージョン情報取得
                _Hensu = CStr(_Hensu & ":" & kanri("Version"))
                _ReturnVersion = _Hensu

            Next kanri

        Catch ex As Exception

        Finally
            ' crf is still Nothing here if GetInstances threw, so it is checked before Dispose.
            If Not crf Is Nothing Then crf.Dispose()
            If Not searcher Is Nothing Then searcher.Dispose()
        End Try

        Return _ReturnVersion

    End Function

End Module
