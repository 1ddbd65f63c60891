''' <summary>A temporary folder for one test (with a trailing "\" as the programs write paths), removed afterwards.</summary>
Friend NotInheritable Class TempFolder
    Implements IDisposable

    Public ReadOnly Path As String

    Public Sub New()
        Path = IO.Path.Combine(IO.Path.GetTempPath(), "cp8test_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(Path)
    End Sub

    ''' <summary>The folder as the programs hold it: ending in "\".</summary>
    Public ReadOnly Property Dir As String
        Get
            Return Path & "\"
        End Get
    End Property

    Public Function File(ByVal name As String) As String
        Return IO.Path.Combine(Path, name)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            IO.Directory.Delete(Path, True)
        Catch ex As Exception
        End Try
    End Sub
End Class
