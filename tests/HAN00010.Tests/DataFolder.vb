Option Strict Off

''' <summary>
''' A data folder for one test, made from the shipped schema (data-schema/*.sql) the way the README's data command
''' makes it: AllData, PostNo, ZdataLog and PrtData .mdb in the folder, TempDat1.mdb as the exe-folder template and its TEMP\ copy.
''' The program's globals are pointed at it (data path, current path, temp file names) and AllData is opened.
''' </summary>
Friend NotInheritable Class DataFolder
    Implements IDisposable

    Public ReadOnly Path As String

    Public Sub New(ByVal InIntJobModeHAN00010 As Integer, ByVal InIntJobCtrl As Integer)
        Dim StrSchema As String = IO.Path.GetFullPath(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(DataFolder).Assembly.Location), "..", "..", "..", "data-schema"))
        Path = IO.Path.Combine(IO.Path.GetTempPath(), "han10test_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(IO.Path.Combine(Path, "TEMP"))
        System.Data.OleDb.JetData.MakeDatabase(IO.Path.Combine(StrSchema, "AllData.sql"), IO.Path.Combine(Path, "AllData.mdb"))
        System.Data.OleDb.JetData.MakeDatabase(IO.Path.Combine(StrSchema, "PostNo.sql"), IO.Path.Combine(Path, "PostNo.mdb"))
        System.Data.OleDb.JetData.MakeDatabase(IO.Path.Combine(StrSchema, "ZdataLog.sql"), IO.Path.Combine(Path, "ZdataLog.mdb"))
        System.Data.OleDb.JetData.MakeDatabase(IO.Path.Combine(StrSchema, "PrtData.sql"), IO.Path.Combine(Path, "PrtData.mdb"))
        System.Data.OleDb.JetData.MakeDatabase(IO.Path.Combine(StrSchema, "TempDat1.sql"), IO.Path.Combine(Path, "TempDat1.mdb"))
        IO.File.Copy(IO.Path.Combine(Path, "TempDat1.mdb"), IO.Path.Combine(Path, "TEMP", "TempDat1.mdb"))

        HAN00010.ComMjVariable.PubStrDataPath = Path & "\"
        HAN00010.ComMjVariable.S_InitializeGlobalGetOtherPath()
        HAN00010.ComMjVariable.PubStrCurrentPath = Path & "\"
        HAN00010.ComMjVariable.PubStrPostNoPath = Path & "\"
        HAN00010.ComMjVariable.PubStrTmpSourceName = Path & "\TempDat1.mdb"
        HAN00010.ComMjVariable.PubStrTmpFullName1 = Path & "\TEMP\TempDat1.mdb"
        HAN00010.ComMjVariable.PubDblAdjustFactor = 1
        HAN00010.ComMjVariable.PubBlnDemo = False
        HAN00010.ComMjVariable.PubStrUserId = "tester"
        HAN00010.ComMjVariable.PubStrLimitMaxDate = "2099/12/31"       '引数の使用期限(フィールド 10)

        '販売データの種類 (1 = CarPrint8DB / 2 = 汎用販売管理) と起動ジョブ (MjMyPrj.S_MainRoutin が引数から設定する値)
        HAN00010.ComMjVariable.PubIntJobModeHAN00010 = InIntJobModeHAN00010
        HAN00010.ComMjVariable.PubIntProductOfKind = If(InIntJobModeHAN00010 = 1, 4, 2)
        HAN00010.ComMjVariable.PubStrProductNameShort = If(InIntJobModeHAN00010 = 1, "CP8DB", "HHK")
        HAN00010.ComMjVariable.PubStrCustomerEntryAreaKbn = "1000"
        HAN00010.ComMjVariable.PubInJobCtrlHAN00010 = InIntJobCtrl
        HAN00010.ComMjVariable.PubStrSelectIndex1 = ""
        HAN00010.ComMjVariable.PubStrSelectIndex2 = ""

        If HAN00010.ComMjOLE.PubBlnOpenModeData Then HAN00010.ComMjOLE.S_JetMdbCloseDataMdb()
        If Not HAN00010.ComMjOLE.P_JetMdbOpenDataMDB() Then Throw New InvalidOperationException("AllData.mdb did not open")
        'メインメニューが起動時に行うレイアウト更新(追加列・索引・クエリ)を同じく行う
        HAN00010.ComMjTableCheck.AP_CheckMdbTableAndLayout()
        If Not HAN00010.ComMjOLE.PubBlnOpenModeData Then HAN00010.ComMjOLE.P_JetMdbOpenDataMDB()
    End Sub

    ''' <summary>
    ''' Runs SQL on the program's own open AllData connection (ComMjOLE.PubCnDat), through the program's OleDb
    ''' (the JetOleDb stand-in compiled into HAN00010.exe; named late-bound here because System.Data.dll has the
    ''' same type names).
    ''' </summary>
    Private Function P_NewCommand(ByVal InStrSql As String) As Object
        Dim TypCmd As Type = GetType(HAN00010.frm_Main).Assembly.GetType("System.Data.OleDb.OleDbCommand")
        Return Activator.CreateInstance(TypCmd, New Object() {InStrSql, HAN00010.ComMjOLE.PubCnDat})
    End Function

    Public Function Scalar(ByVal InStrSql As String) As Object
        Dim cmd As Object = P_NewCommand(InStrSql)
        Return cmd.ExecuteScalar()
    End Function

    Public Sub Exec(ByVal InStrSql As String)
        Dim cmd As Object = P_NewCommand(InStrSql)
        cmd.ExecuteNonQuery()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            HAN00010.ComMjOLE.S_JetMdbCloseDataMdb()
        Catch ex As Exception
        End Try
        Try
            IO.Directory.Delete(Path, True)
        Catch ex As Exception
        End Try
    End Sub
End Class
