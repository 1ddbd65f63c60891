' Reads the operating system caption and version through WMI's Win32_OperatingSystem class and
' returns them as one shortened string, or an empty string when the query fails.
Option Compare Text
Option Strict Off
Option Explicit On 

Imports WORKFINENewDB

Module ComMjSysMng

    '===============================================================
    '機能：OSバージョンの取得をＷＭＩを使用して行う
    '　　　Win2000対応
    '
    '入力：なし
    '
    '出力：なし
    '
    '返り：OSバージョン
    '
    '機能説明：WMIを使用してOSバージョンの取得を行う
    '===============================================================
    Public Function P_GetWindowsVersionWMI() As String

        Dim strCaption As String

        ' The empty default is what callers get if WMI throws or returns no instances.
        P_GetWindowsVersionWMI = ""

        Dim wCls As Management.ManagementClass
        Dim wCol As Management.ManagementObjectCollection
        Try

            Dim wObj As Management.ManagementObject

            wCls = New Management.ManagementClass("Win32_OperatingSystem")
            wCol = wCls.GetInstances

            ' With several instances, the last one overwrites earlier results.
            For Each wObj In wCol
                strCaption = CType(wObj("Caption"), String)
                ' Replacements ignore case; e.g. "Microsoft Windows XP Professional" with version
                ' "5.1.2600" becomes "MsWin XP Pro:5.1.2600".
                strCaption = Replace(strCaption, "Microsoft Windows", "MsWin", , , CompareMethod.Text)
                strCaption = Replace(strCaption, "Professional", "Pro", , , CompareMethod.Text)
                strCaption = strCaption & ":" & wObj("Version")

                P_GetWindowsVersionWMI = strCaption
            Next wObj

        Catch ex As Exception

        Finally
            ' Disposal happens in Finally so WMI objects are released even after an exception; the
            ' Nothing checks cover failures before assignment.
            If Not wCol Is Nothing Then wCol.Dispose()
            If Not wCls Is Nothing Then wCls.Dispose()
        End Try

    End Function

End Module
