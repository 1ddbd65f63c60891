' Reads the operating system's caption and version from WMI's Win32_OperatingSystem class,
' shortens the caption and returns "caption:version", or an empty string if the query fails.
Option Compare Text

Imports System.Security.Cryptography
Imports System.Web

Module ComMjSysMng
    ''' <summary>
    ''' WMIを使ってWindowsバージョンを返す
    ''' </summary>
    ''' <returns>バージョン名</returns>
    ''' <remarks>マイコン用としては表示内容を少し変える。
    '''          .NET Framework 2.0以降が必要なので、XP SP2以降である必要がある</remarks>
    Public Function P_GetWindowsVersionWMI() As String
        Dim ret As String = ""
        Dim wmiobjname As String
        Dim mcWmi As New System.Management.ManagementClass("Win32_OperatingSystem")
        Dim mocItemList As System.Management.ManagementObjectCollection
        Try
            mocItemList = mcWmi.GetInstances()
            ' With several instances, only the last one's text is kept; with none, the result
            ' stays empty.
            For Each item As System.Management.ManagementObject In mocItemList
                wmiobjname = CType(item("Caption"), String)
                wmiobjname = Replace(wmiobjname, "Microsoft Windows", "MsWin")
                wmiobjname = Replace(wmiobjname, "Professional", "Pro")

                ' Example: "Microsoft Windows XP Professional" with version "5.1.2600" becomes
                ' "MsWin XP Pro:5.1.2600".
                wmiobjname = wmiobjname & ":" & item("Version")
                ret = wmiobjname

            Next

        Catch ex As Exception
        Finally
            ' The Nothing check covers GetInstances throwing before the collection was assigned.
            If Not mocItemList Is Nothing Then mocItemList.Dispose()
            If Not mcWmi Is Nothing Then mcWmi.Dispose()
        End Try
        Return ret

    End Function
End Module
