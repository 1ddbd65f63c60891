' Reads the operating system's caption and version from WMI and returns them as one shortened
' string in the form caption:version.
Option Compare Text

Imports System.Management       'WMI

Module ComMjSysMng

    Public Function P_GetWindowsVersionWMI() As String

        Dim strVersion As String = ""
        Dim strTmpVersion As String
        Dim objMgmtClass As ManagementClass
        Dim objMgmts As ManagementObjectCollection
        Dim objMgmt As Management.ManagementObject

        Try
            objMgmtClass = New ManagementClass("Win32_OperatingSystem")
            objMgmts = objMgmtClass.GetInstances()

            ' If WMI returns several instances, the last one wins; with none, the empty string is
            ' returned.
            For Each objMgmt In objMgmts
                'OSバージョンを取得
                strTmpVersion = CType(objMgmt("Caption"), String)
                '①「Microsoft Windows」「Professional」は短縮する
                strTmpVersion = Replace(strTmpVersion, "Microsoft Windows", "MsWin")
                strTmpVersion = Replace(strTmpVersion, "Professional", "Pro")
                '表示サイズの調整を容易にする
                strTmpVersion = strTmpVersion & ":" & objMgmt("Version")
                strVersion = strTmpVersion
            Next

        Catch ex As Exception

        Finally
            ' Any WMI failure is swallowed, so callers get an empty or earlier-built string. Both
            ' objects are disposed either way.
            If Not objMgmts Is Nothing Then objMgmts.Dispose()
            If Not objMgmtClass Is Nothing Then objMgmtClass.Dispose()
        End Try

        Return strVersion

    End Function

End Module
