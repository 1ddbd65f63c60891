Imports Xunit

Public Class CP8GETE2Tests
    Implements IDisposable

    Private ReadOnly ObjStrDir As String = IO.Path.Combine(IO.Path.GetTempPath(), "HelpersTests_" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        IO.Directory.CreateDirectory(ObjStrDir)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        IO.Directory.Delete(ObjStrDir, True)
    End Sub

    ''' <summary>
    ''' Builds the eight tab-separated default fields; the two dates are today and today plus twelve
    ''' months as yyyyMMdd. The value is computed when called, so a run that crosses midnight can
    ''' expect a different day than the reader used.
    ''' </summary>
    Private Shared Function P_EvaluationDefaults() As String
        Dim today As Date = Date.Today
        Return "SKCP-0830-4187938-935500" & vbTab & today.ToString("yyyyMMdd") & vbTab & today.AddMonths(12).ToString("yyyyMMdd") & vbTab &
               "評価版ユーザ名１" & vbTab & "評価版ユーザ名２" & vbTab & "000-0000" & vbTab & "○○県" & vbTab & "◇△市"
    End Function

    ' ライセンスファイルが無ければ、評価版の既定値（8項目）を返す。
    <Fact>
    Public Sub NoLicenceFileGivesEvaluationDefaults()
        Dim reader As New CP8GETE2.GETEV_Class1
        reader.ReadFile(IO.Path.Combine(ObjStrDir, "CP8EVRON.DLL"), 4)
        Assert.Equal(P_EvaluationDefaults(), reader.GetUserInformation)
    End Sub

    ' ライセンスファイルがあっても解読できない（復号を持たない）ので、評価版の既定値のまま。
    <Fact>
    Public Sub UnreadableLicenceFileKeepsEvaluationDefaults()
        Dim strFile As String = IO.Path.Combine(ObjStrDir, "CP8EVRON.DLL")
        Dim lines As New List(Of String)
        ' Twelve Unicode lines of comma-separated numbers make a licence file that exists, which
        ' the reader still does not turn into user information.
        For i As Integer = 1 To 12
            lines.Add("1,2,3" & vbTab & "4,5,6" & vbTab & "7,8,9")
        Next
        IO.File.WriteAllLines(strFile, lines, Text.Encoding.Unicode)
        Dim reader As New CP8GETE2.GETEV_Class1
        reader.ReadFile(strFile, 4)
        Assert.Equal(P_EvaluationDefaults(), reader.GetUserInformation)
    End Sub

End Class
