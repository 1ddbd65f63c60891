' Queries WMI's Win32_OperatingSystem class and returns the OS caption, shortened and joined to
' its version with a colon.
Option Compare Text
Option Explicit On

Module ComMjSysMng
    Public Function P_GetWindowsVersionWMI() As String
        Dim ls_Ret As String = ""
        Dim ls_UName As String                    'OS名称
        Dim mc As System.Management.ManagementClass
        Dim moc As System.Management.ManagementObjectCollection
        Dim mo As System.Management.ManagementObject
        Try
            mc = New System.Management.ManagementClass("Win32_OperatingSystem")
            moc = mc.GetInstances
            ' If several instances are returned, each overwrites the result, so the last one wins.
            For Each mo In moc
                ls_UName = CType(mo.Item("Caption"), String)
                ' The text-mode replaces match case-insensitively, so "Microsoft Windows 7
                ' Professional" becomes "MsWin 7 Pro", then ":" and the Version.
                ls_UName = Replace(ls_UName, "Microsoft Windows", "MsWin", , , CompareMethod.Text)
                ls_UName = Replace(ls_UName, "Professional", "Pro", , , CompareMethod.Text)
                ls_UName = ls_UName & ":" & mo.Item("Version")
                ls_Ret = ls_UName
            Next
        Catch ex As Exception

        Finally
            ' Exceptions are swallowed, so any failure returns the result built so far. The null
            ' checks cover a failure before either object was assigned.
            If Not moc Is Nothing Then moc.Dispose()
            If Not mc Is Nothing Then mc.Dispose()
        End Try

        Return ls_Ret
    End Function
End Module
