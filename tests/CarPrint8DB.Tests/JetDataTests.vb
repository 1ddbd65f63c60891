Imports System.Data.OleDb
Imports Xunit
Imports CarPrint8DB

''' <summary>The .mdb databases on SQLite (stubs/JetOleDb) as the shared modules open, check and read them.</summary>
Public Class JetDataTests

    ''' <summary>data-schema/NAME: found by walking up from the test dll to the repository root.</summary>
    Private Shared Function SchemaFile(ByVal name As String) As String
        Dim d As IO.DirectoryInfo = New IO.FileInfo(GetType(JetDataTests).Assembly.Location).Directory
        Do While d IsNot Nothing AndAlso Not IO.Directory.Exists(IO.Path.Combine(d.FullName, "data-schema"))
            d = d.Parent
        Loop
        Return IO.Path.Combine(d.FullName, "data-schema", name)
    End Function

    ''' <summary>Closes the programs' shared connections that an earlier test left open (they would point at its folder).</summary>
    Private Shared Sub S_CloseSharedConnections()
        If ComMjOLE.PubBlnOpenModeData Then ComMjOLE.S_JetMdbCloseDataMdb()
        If ComMjOLE.PubBlnOpenModeDataRo Then ComMjOLE.S_JetMdbCloseDataMdbRO()
        If ComMjOLE.PubBlnOpenModeDataPrtData Then ComMjOLE.S_JetMdbCloseDataMdbPrtData()
        If ComMjOLE.PubBlnOpenModeTemp1 Then ComMjOLE.S_JetMdbCloseTempMdb1()
        If ComMjOLE.PubBlnOpenModeZdata Then ComMjOLE.S_JetMdbCloseZdata()
    End Sub

    ''' <summary>A fresh data folder made from the shipped schema, with the programs' path globals pointing at it.</summary>
    Private Shared Sub S_MakeDataFolder(ByVal tmp As TempFolder)
        S_CloseSharedConnections()
        JetData.MakeDatabase(SchemaFile("AllData.sql"), tmp.File("AllData.mdb"))
        JetData.MakeDatabase(SchemaFile("PrtData.sql"), tmp.File("PrtData.mdb"))
        ComMjVariable.PubStrCurrentPath = tmp.Dir
        ComMjVariable.PubStrDataPath = tmp.Dir
        ComMjVariable.PubStrUserId = "test(pc)"
    End Sub

    Private Shared Sub S_Exec(ByVal sql As String, ByVal ParamArray values() As Object)
        ' (the command is made by the connection: the test project sees OleDbCommand twice, the program's and System.Data's)
        Using cmd = ComMjOLE.PubCnDat.CreateCommand()
            cmd.CommandText = sql
            For Each v As Object In values
                cmd.Parameters.AddWithValue("?", v)
            Next
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    <Fact>
    Public Sub OpenDataMdbThenRecordCountCountsTheWrittenRows()
        Using tmp As New TempFolder(), dlg As New Dialogs()
            S_MakeDataFolder(tmp)
            Assert.True(ComMjOLE.P_JetMdbOpenDataMDB())
            Try
                Dim sql As String = "INSERT INTO TblMfCommon (GRP_CD, DTL_CD, DTL_NM, DeleteFlg) VALUES (?, ?, ?, '0')"
                S_Exec(sql, 90, 1, "現金")
                S_Exec(sql, 90, 2, "掛売")
                S_Exec(sql, 91, 1, "一般")
                Assert.Equal(2L, ComMjOLE.P_GetRecCount("TblMfCommon", "WHERE GRP_CD = 90"))
                Assert.Equal(3L, ComMjOLE.P_GetRecCount("TblMfCommon", "WHERE GRP_CD >= 90"))
                Assert.Equal(2L, ComMjOLE.P_GetMaxValue("TblMfCommon", "DTL_CD", "WHERE GRP_CD = 90"))
            Finally
                ComMjOLE.S_JetMdbCloseDataMdb()
            End Try
            Assert.False(ComMjOLE.PubBlnOpenModeData)
            Assert.Empty(dlg.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub OpeningAMissingDatabaseFailsAsJetDoes()
        Using tmp As New TempFolder(), dlg As New Dialogs()
            S_CloseSharedConnections()
            ComMjVariable.PubStrDataPath = tmp.Dir
            ' the open error is shown (a message box) and reported as False; no empty database is left behind
            Assert.False(ComMjOLE.P_JetMdbOpenDataMDB())
            Assert.False(ComMjOLE.PubBlnOpenModeData)
            Assert.Single(dlg.Messages)
            Assert.False(IO.File.Exists(tmp.File("AllData.mdb")))
        End Using
    End Sub

    <Fact>
    Public Sub TableCheckBringsAFreshDatabaseToTheNewestLayout()
        Using tmp As New TempFolder(), dlg As New Dialogs()
            S_MakeDataFolder(tmp)
            Assert.True(ComMjOLE.P_JetMdbOpenDataMDB())
            Try
                Assert.False(ComMjTableCheck.P_CheckTableUmu("TblDtUrikakeDataHan"))
                Assert.True(ComMjTableCheck.AP_CheckMdbTableAndLayout())
                Assert.Equal("2018/02/23", MjComTranslator.P_GetTransDataBaseVersion(True))
                ' tables the checks create, and one that was there before
                Assert.True(ComMjTableCheck.P_CheckTableUmu("TblDtUrikakeDataHan"))
                Assert.True(ComMjTableCheck.P_CheckTableUmu("TblMfJibasekiHokenryoB"))
                Assert.True(ComMjTableCheck.P_CheckTableUmu("TblMfCustomer"))
                Assert.False(ComMjTableCheck.P_CheckTableUmu("TblNoSuchTable"))
                ' columns the checks add, and rows they insert
                S_Exec("INSERT INTO TblDtOrderMain (OrderNo, DateNoki, BillYYYYMMDD) VALUES (?, ?, ?)", 1, "2018/03/01", "2018/03/31")
                Assert.Equal(1L, ComMjOLE.P_GetRecCount("TblDtOrderMain", "WHERE BillYYYYMMDD = '2018/03/31'"))
                Assert.True(ComMjOLE.P_GetRecCount("TblMfCarEtc", "WHERE GrpCd >= 16000") > 0)
                ' a second run finds nothing to do
                Assert.True(ComMjTableCheck.AP_CheckMdbTableAndLayout())
            Finally
                ComMjOLE.S_JetMdbCloseDataMdb()
            End Try
            Assert.Empty(dlg.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub QueriesWithDateLiteralIIfNzAndLikeWildcardFindTheRightRow()
        Using tmp As New TempFolder(), dlg As New Dialogs()
            S_MakeDataFolder(tmp)
            Assert.True(ComMjOLE.P_JetMdbOpenDataMDB())
            Try
                Assert.True(ComMjTableCheck.AP_CheckMdbTableAndLayout())
                Dim sql As String = "INSERT INTO TblMfCustomer (CustomerCd, CutomerName, ConvertMemo, CreateDay, DeleteFlg) VALUES (?, ?, ?, ?, ?)"
                S_Exec(sql, 101, "山田商店", "ABC-123", New DateTime(2020, 5, 1, 10, 30, 0), DBNull.Value)
                S_Exec(sql, 102, "鈴木自動車", "XYZ-999", New DateTime(2019, 1, 1), "1")
                S_Exec(sql, 103, "田中整備", "ABD-777", New DateTime(2021, 2, 3), "0")
            Finally
                ComMjOLE.S_JetMdbCloseDataMdb()
            End Try
            ' MjComTranslator's customer lookup: exact, prefix (Like 'x%'), contains (Like '%x%')
            Assert.Equal(102, MjComTranslator.P_GetTransCustomerFrmConvertMemo("XYZ-999", 0))
            Assert.Equal(101, MjComTranslator.P_GetTransCustomerFrmConvertMemo("ABC", 1))
            Assert.Equal(103, MjComTranslator.P_GetTransCustomerFrmConvertMemo("D-77", 3))
            Assert.Equal(-1, MjComTranslator.P_GetTransCustomerFrmConvertMemo("QQQ", 3))
            ' a Jet WHERE clause through the shared count helper: #date#, IIf, Nz and a * wildcard
            Assert.Equal(2L, ComMjOLE.P_GetRecCount("TblMfCustomer", "WHERE CreateDay >= #2020/01/01#"))
            Assert.Equal(2L, ComMjOLE.P_GetRecCount("TblMfCustomer", "WHERE IIf(Nz(DeleteFlg, '0') = '0', True, False)"))
            Assert.Equal(1L, ComMjOLE.P_GetRecCount("TblMfCustomer", "WHERE CreateDay >= #5/1/2020# AND CreateDay < #2020/05/02# AND ConvertMemo LIKE 'AB*'"))
            Assert.Empty(dlg.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub FailedTableCheckLeavesNoDatabaseOpen()
        Using tmp As New TempFolder(), dlg As New Dialogs()
            S_MakeDataFolder(tmp)
            Assert.True(ComMjTableCheck.AP_CheckMdbTableAndLayout())
            ' a database whose version row is older than its layout: a step fails again, and the check gives up
            Assert.True(ComMjOLE.P_JetMdbOpenDataMDB())
            S_Exec("UPDATE a_Version SET UpdateDate = ? WHERE IdKey = 1", "2011/01/05")
            ComMjOLE.S_JetMdbCloseDataMdb()
            Assert.False(ComMjTableCheck.AP_CheckMdbTableAndLayout())
            Assert.False(ComMjOLE.PubBlnOpenModeData)
        End Using
    End Sub

    <Fact>
    Public Sub PrintTableCheckStampsAPrintDatabaseWithoutVersionTable()
        Using tmp As New TempFolder(), dlg As New Dialogs()
            S_MakeDataFolder(tmp)
            Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & tmp.File("PrtData.mdb")), cmd = cn.CreateCommand()
                cn.Open()
                cmd.CommandText = "DROP TABLE a_Version"
                cmd.ExecuteNonQuery()
            End Using
            Assert.True(ComMjTableCheck.AP_CheckMdbTableAndLayout())
            Assert.True(ComMjTableCheck.AP_PRT_CheckMdbTableAndLayout())
            Assert.Equal("2014/04/25", MjComTranslator.P_GetTransDataBaseVersionPRT(True))
            Assert.Empty(dlg.Messages)
        End Using
    End Sub

End Class
