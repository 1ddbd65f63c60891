' Queries WMI for the operating system's caption and version and returns them as one shortened
' "caption:version" string, or an empty string if the query throws.
Option Compare Text
Option Strict Off
Imports VB = Microsoft.VisualBasic
Imports System.Collections.Generic 'リスト対応
Imports System.Text  'StringBuider関連
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System.Management

Module ComMjSysMng

    Public Function P_GetWindowsVersionWMI() As String

        '------------------------------------------------------------------------------------
        'Windows管理インスツルメンテーション クラス

        Dim strResult As String = ""
        Dim strWork As String          '作業用
        Dim mc As ManagementClass
        Dim moc As ManagementObjectCollection
        Dim mo As ManagementObject

        Try

            mc = New ManagementClass("Win32_OperatingSystem")
            moc = mc.GetInstances

            ' Each pass overwrites strResult, so with several instances only the last one's text
            ' is returned.
            For Each mo In moc
                strWork = CType(mo("Caption"), String)
                ' Text comparison makes both replacements case-insensitive, so "Microsoft Windows
                ' X Professional" becomes "MsWin X Pro".
                strWork = Replace(strWork, "Microsoft Windows", "MsWin", , , CompareMethod.Text)
                strWork = Replace(strWork, "Professional", "Pro", , , CompareMethod.Text)
                strWork = strWork & ":" & mo("Version")
                strResult = strWork
            Next

            '後始末

        Catch ex As System.Exception

        Finally
            ' Either object can still be Nothing if construction or GetInstances threw, hence the
            ' checks before disposing.
            If Not moc Is Nothing Then moc.Dispose()
            If Not mc Is Nothing Then mc.Dispose()
        End Try

        Return strResult

    End Function

End Module
