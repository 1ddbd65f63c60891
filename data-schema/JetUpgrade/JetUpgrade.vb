' Brings the databases of a data folder made from data-schema/*.sql (the layout before the table checks) to the
' newest layout, by running the table checks of CarPrint8DB.exe as its main menu does at start
' (ComMjTableCheck.AP_CheckMdbTableAndLayout for AllData.mdb, AP_PRT_CheckMdbTableAndLayout for PrtData.mdb).
' Usage: mono JetUpgrade.exe <path of CarPrint8DB.exe> <data folder>
Imports System.Reflection

Module JetUpgradeMain

    Function Main(ByVal args() As String) As Integer
        If args.Length < 2 Then
            Console.Error.WriteLine("usage: JetUpgrade.exe CarPrint8DB.exe DATA_FOLDER")
            Return 2
        End If
        Dim exe As String = IO.Path.GetFullPath(args(0))
        Dim dataDir As String = IO.Path.GetFullPath(args(1)).TrimEnd("/"c, "\"c)
        Dim exeDir As String = IO.Path.GetDirectoryName(exe)
        Dim asm As Assembly = Assembly.LoadFrom(exe)
        Dim vars As Type = asm.GetType("CarPrint8DB.ComMjVariable", True)
        SetField(vars, "PubStrCurrentPath", exeDir & "\")
        SetField(vars, "PubStrDataPath", dataDir & "\")
        SetField(vars, "PubStrTmpFullName1", exeDir & "\TEMP\TempDat1.mdb")
        SetField(vars, "PubStrUserId", "start.sh")
        Dim checks As Type = asm.GetType("CarPrint8DB.ComMjTableCheck", True)
        Dim okData As Boolean = CBool(checks.GetMethod("AP_CheckMdbTableAndLayout").Invoke(Nothing, Nothing))
        Dim okPrt As Boolean = CBool(checks.GetMethod("AP_PRT_CheckMdbTableAndLayout").Invoke(Nothing, Nothing))
        Console.WriteLine("table checks: AllData.mdb " & If(okData, "up to date", "FAILED") & ", PrtData.mdb " & If(okPrt, "up to date", "FAILED"))
        Return If(okData AndAlso okPrt, 0, 1)
    End Function

    Private Sub SetField(ByVal t As Type, ByVal name As String, ByVal value As Object)
        Dim f As FieldInfo = t.GetField(name, BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static)
        If f Is Nothing Then Throw New MissingFieldException(t.FullName, name)
        f.SetValue(Nothing, value)
    End Sub

End Module
