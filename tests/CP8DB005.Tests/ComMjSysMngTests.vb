Imports Xunit

Public Class ComMjSysMngTests

    <Fact>
    Public Sub WindowsVersionIsThisMachinesOsNameAndVersion()
        ' "PRETTY_NAME=" is 12 characters long, so Substring(12) leaves the quoted name, and Trim
        ' strips the quotes.
        Dim name As String = IO.File.ReadAllLines("/etc/os-release").First(Function(l) l.StartsWith("PRETTY_NAME=")).Substring(12).Trim(""""c)
        Dim version As String = IO.File.ReadAllText("/proc/sys/kernel/osrelease").Trim()
        Assert.Equal(name & ":" & version, CP8DB005.ComMjSysMng.P_GetWindowsVersionWMI())
    End Sub

End Class
