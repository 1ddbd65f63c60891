' Reads the operating system's caption and version through WMI and returns them as a short
' "caption:version" string, abbreviating "Microsoft Windows" and "Professional". Any error gives
' an empty string.
Option Compare Text
Option Strict Off
Option Explicit On 
Imports VB = Microsoft.VisualBasic
Imports System.Runtime.InteropServices
Module ComMjSysMng

    '
    ' 機能      : Windowsのバージョンを返されます。
    '
    ' 返り値    : バージョン
    '
    ' 機能説明  : Win32_OperatingSystemインスタンスから
    '             Windows情報を取ります。
    '
    ' 備考      :
    Public Function P_GetWindowsVersionWMI() As String

        Dim RtBuf As String

        Dim WmiOpeSys As String

        Dim WmiClass As System.Management.ManagementClass

        Dim WmiObjColl As System.Management.ManagementObjectCollection
        Dim WmiObj As System.Management.ManagementObject


        ' Stays empty when WMI throws or returns no instance.
        RtBuf = ""

        Try

            'Win32_OperatingSystemインスタンスを取得。
            WmiClass = New System.Management.ManagementClass("Win32_OperatingSystem")
            WmiObjColl = WmiClass.GetInstances()

            For Each WmiObj In WmiObjColl

                WmiOpeSys = CStr(WmiObj.Item("Caption"))

                ' Text comparison makes both replacements case-insensitive, so "Microsoft Windows
                ' 10 Professional" becomes "MsWin 10 Pro".
                WmiOpeSys = Replace(WmiOpeSys, "Microsoft Windows", "MsWin",,, VB.CompareMethod.Text)
                WmiOpeSys = Replace(WmiOpeSys, "Professional", "Pro",,, VB.CompareMethod.Text)

                WmiOpeSys = WmiOpeSys & ":" & WmiObj.Item("Version")


                ' With several instances, the last one's string is returned.
                RtBuf = WmiOpeSys

            Next WmiObj

        Catch ex As Exception

            'do nothing

        Finally
            ' The Nothing checks cover a failure before either object was assigned.
            If Not WmiObjColl Is Nothing Then WmiObjColl.Dispose()
            If Not WmiClass Is Nothing Then WmiClass.Dispose()
        End Try
        '
        '戻り値
        P_GetWindowsVersionWMI = RtBuf

    End Function
End Module
