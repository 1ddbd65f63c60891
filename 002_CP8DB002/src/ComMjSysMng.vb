' Asks WMI for the Win32_OperatingSystem instances, shortens each caption, and returns
' "caption:version". Any exception is swallowed, so callers receive an empty string instead of an
' error.
Option Compare Text

Imports System.Management
Imports CP8DB002.ComMjSqlSv                 'SQL Serverモジュールを参照
Imports CP8DB002.ComMjDatabase             'データベースモジュールを参照
Imports CP8DB002.ComMjDate                 '日付モジュールを参照
Imports CP8DB002.ComMjString            '文字列モジュールを参照
Imports CP8DB002.ComMjKeisan            '計算モジュールを参照

''' <summary>
''' システム管理、スケジューラー関係の関数や定数を定義します
''' </summary>
''' <remarks></remarks>
Public Module ComMjSysMng

    ''' <summary>
    ''' WMIからWindowsのバージョンを取得します
    ''' </summary>
    ''' <returns>OS名:バージョン（取得できない場合は空文字）</returns>
    ''' <remarks></remarks>
    Public Function P_GetWindowsVersionWMI() As String
        Dim strResult As String = ""
        Dim strCaption As String
        Dim mc As ManagementClass
        Dim moc As ManagementObjectCollection
        Dim mo As ManagementObject

        Try
            mc = New ManagementClass("Win32_OperatingSystem")
            moc = mc.GetInstances()
            For Each mo In moc
                strCaption = CStr(mo("Caption"))
                ' For example, "Microsoft Windows 10 Professional" becomes "MsWin 10 Pro".
                strCaption = Replace(strCaption, "Microsoft Windows", "MsWin")
                strCaption = Replace(strCaption, "Professional", "Pro")
                strCaption = CStr(strCaption & ":" & mo("Version"))
                ' If WMI returns several instances, the last one overwrites earlier results.
                strResult = strCaption
            Next
        Catch ex As Exception
        Finally
            ' The guards skip disposal when construction or GetInstances failed and left a
            ' variable unset.
            If Not moc Is Nothing Then moc.Dispose()
            If Not mc Is Nothing Then mc.Dispose()
        End Try

        ' The result is still empty when WMI failed or yielded no instances.
        Return strResult
    End Function

End Module
