' Stand-in for System.Management (WMI), which Mono does not implement: only the class
' Win32_OperatingSystem that ComMjSysMng asks for, answered from this machine
' (/etc/os-release and the kernel version, or the runtime's OS version where those are missing).
Namespace Global.System.Management

    Public Class ManagementClass
        Implements IDisposable

        Private ReadOnly m_Path As String

        Public Sub New(ByVal path As String)
            m_Path = path
        End Sub

        Public Function GetInstances() As ManagementObjectCollection
            ' Any class other than Win32_OperatingSystem throws here. The real ManagementClass
            ' serves every WMI class, and its one instance here carries only Caption and Version.
            If Not String.Equals(m_Path, "Win32_OperatingSystem", StringComparison.OrdinalIgnoreCase) Then
                Throw New ManagementException("Invalid class: " & m_Path)
            End If
            Dim os As New ManagementObject()
            os.Properties("Caption") = OsName()
            os.Properties("Version") = OsVersion()
            Return New ManagementObjectCollection(New ManagementObject() {os})
        End Function

        Private Shared Function OsName() As String
            Const release As String = "/etc/os-release"
            If IO.File.Exists(release) Then
                For Each line As String In IO.File.ReadAllLines(release)
                    If line.StartsWith("PRETTY_NAME=") Then Return line.Substring(12).Trim(""""c)
                Next
            End If
            Return Environment.OSVersion.Platform.ToString()
        End Function

        Private Shared Function OsVersion() As String
            Const kernel As String = "/proc/sys/kernel/osrelease"
            If IO.File.Exists(kernel) Then Return IO.File.ReadAllText(kernel).Trim()
            Return Environment.OSVersion.Version.ToString()
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class ManagementObject
        Friend ReadOnly Properties As New Collections.Generic.Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
            Get
                ' Any property other than Caption or Version throws KeyNotFoundException here. The
                ' real indexer throws ManagementException.
                Return Properties(propertyName)
            End Get
        End Property
    End Class

    Public Class ManagementObjectCollection
        Implements IEnumerable, IDisposable

        Private ReadOnly m_Items As ManagementObject()

        Friend Sub New(ByVal items As ManagementObject())
            m_Items = items
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_Items.GetEnumerator()
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class ManagementException
        Inherits Exception

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
    End Class

End Namespace
