' Builds a short Windows OS description by querying WMI's Win32_OperatingSystem class,
' abbreviating the caption and appending the version number. Any exception is swallowed, so
' callers get an empty string on failure.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Management

Module ComMjSysMng

    ''' <summary>
    ''' Windows OS バージョン情報読込み
    ''' </summary>
    ''' <returns>取得値 VistaBz SP2:6.0</returns>
    ''' <remarks>WMI使用 VistaBz SP2だと正常に動かない</remarks>
    Function P_GetWindowsVersionWMI() As String
        ' Stays empty if the WMI query throws before any instance is read.
        Dim sVersion As String = ""
        Dim wMOSCaption As String
        Dim wMOSWin32 As ManagementClass
        Dim wMOSCollection As ManagementObjectCollection
        Dim wMOSObject As ManagementObject
        Try

            'Windows OS情報取得
            wMOSWin32 = New ManagementClass("Win32_OperatingSystem")
            wMOSCollection = wMOSWin32.GetInstances()
            For Each wMOSObject In wMOSCollection
                'Windows OSバージョン
                wMOSCaption = wMOSObject.Item("Caption")
                ' Text comparison matches case-insensitively, e.g. "Microsoft Windows 7
                ' Professional" with version "6.1.7601" becomes "MsWin 7 Pro:6.1.7601".
                wMOSCaption = Replace(wMOSCaption, "Microsoft Windows", "MsWin", , , CompareMethod.Text)
                wMOSCaption = Replace(wMOSCaption, "Professional", "Pro", , , CompareMethod.Text)
                wMOSCaption = (wMOSCaption & ":" & wMOSObject.Item("Version"))
                ' If several instances are returned, the last one wins.
                sVersion = wMOSCaption
            Next wMOSObject

        Catch ex As Exception

        Finally
            ' The null checks cover a failure before assignment, and Finally releases the WMI
            ' objects even after an exception.
            If Not wMOSCollection Is Nothing Then wMOSCollection.Dispose()
            If Not wMOSWin32 Is Nothing Then wMOSWin32.Dispose()
        End Try

        'Windows OSバージョン
        Return sVersion

    End Function
End Module
