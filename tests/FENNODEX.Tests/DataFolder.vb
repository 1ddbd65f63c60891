Imports Mono.Data.Sqlite

''' <summary>
''' A data folder for one test, made from the shipped schema (data-schema/*.sql): AllData.mdb, ZdataLog.mdb, PrtData.mdb
''' and PostNo.mdb in the folder, and the TempDat1.mdb template beside the program (frm_Main copies it to TEMP\ at every
''' start). The table
''' check that the main menu runs at its start (ComMjTableCheck.AP_CheckMdbTableAndLayout) is run once, as it is before
''' the menu starts FENNODEX. The program's globals are set the way the main menu's arguments set them.
''' </summary>
Friend NotInheritable Class DataFolder
    Implements IDisposable

    Public ReadOnly Path As String

    Public Sub New()
        Dim StrSchema As String = IO.Path.GetFullPath(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(DataFolder).Assembly.Location), "..", "..", "..", "data-schema"))
        Path = IO.Path.Combine(IO.Path.GetTempPath(), "fennodextest_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(Path)
        System.Data.OleDb.JetData.MakeDatabase(IO.Path.Combine(StrSchema, "AllData.sql"), IO.Path.Combine(Path, "AllData.mdb"))
        System.Data.OleDb.JetData.MakeDatabase(IO.Path.Combine(StrSchema, "ZdataLog.sql"), IO.Path.Combine(Path, "ZdataLog.mdb"))
        System.Data.OleDb.JetData.MakeDatabase(IO.Path.Combine(StrSchema, "PrtData.sql"), IO.Path.Combine(Path, "PrtData.mdb"))
        System.Data.OleDb.JetData.MakeDatabase(IO.Path.Combine(StrSchema, "PostNo.sql"), IO.Path.Combine(Path, "PostNo.mdb"))

        '起動引数（メインメニュー Btn7_01: ... 評価版フラグ, ユーザID, データパス, 1, 4, 1）
        FENNODEX.ComMjVariable.PubBlnDemo = False
        FENNODEX.ComMjVariable.PubStrUserId = "tester"
        FENNODEX.ComMjVariable.PubStrDataPath = Path & "\"
        FENNODEX.ComMjVariable.PubStrCtrl001 = "1"
        FENNODEX.ComMjVariable.PubStrCtrl002 = "4"
        FENNODEX.ComMjVariable.PubStrCtrl003 = "1"
        FENNODEX.ComMjVariable.PubIntProductOfKind = 4
        FENNODEX.ComMjVariable.S_InitializeGlobalGetOtherPath()
        ' The program's folder is My.Application.Info.DirectoryPath: under the test runner, the runner's folder.
        ' frm_Main copies TempDat1.mdb from there to TEMP\ at every start, as it does beside FENNODEX.exe.
        Dim StrTemplate As String = FENNODEX.ComMjVariable.PubStrTmpSourceName.Replace("\", "/")
        If IO.File.Exists(StrTemplate) Then IO.File.Delete(StrTemplate)
        System.Data.OleDb.JetData.MakeDatabase(IO.Path.Combine(StrSchema, "TempDat1.sql"), StrTemplate)
        ' and its work copy in TEMP\ for forms opened without frm_Main (as start.sh --data leaves it)
        Dim StrWork As String = FENNODEX.ComMjVariable.PubStrTmpFullName1.Replace("\", "/")
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(StrWork))
        IO.File.Copy(StrTemplate, StrWork, True)

        If FENNODEX.ComMjOLE.PubBlnOpenModeData Then FENNODEX.ComMjOLE.S_JetMdbCloseDataMdb()
        If Not FENNODEX.ComMjTableCheck.AP_CheckMdbTableAndLayout() Then Throw New InvalidOperationException("table check failed")
        If FENNODEX.ComMjOLE.PubBlnOpenModeData Then FENNODEX.ComMjOLE.S_JetMdbCloseDataMdb()
    End Sub

    ''' <summary>Reads AllData.mdb (a SQLite file) directly, beside the program's own connection.</summary>
    Public Function Scalar(ByVal InStrSql As String, Optional ByVal InStrMdb As String = "AllData.mdb") As Object
        Using cn As New SqliteConnection("Data Source=" & IO.Path.Combine(Path, InStrMdb))
            cn.Open()
            Using cmd As New SqliteCommand(InStrSql, cn)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    Public Sub Exec(ByVal InStrSql As String)
        Using cn As New SqliteConnection("Data Source=" & IO.Path.Combine(Path, "AllData.mdb"))
            cn.Open()
            Using cmd As New SqliteCommand(InStrSql, cn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            If FENNODEX.ComMjOLE.PubBlnOpenModeData Then FENNODEX.ComMjOLE.S_JetMdbCloseDataMdb()
        Catch ex As Exception
        End Try
        Try
            IO.Directory.Delete(Path, True)
        Catch ex As Exception
        End Try
    End Sub
End Class
