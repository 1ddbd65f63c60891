Option Strict Off

''' <summary>
''' A data folder for one test made from the shipped schema (AllData.mdb, TempDat1.mdb and its TEMP\ copy), with
''' customers 1..N in TblMfCustomer and the same customers in TmpMfCustomer (the caller's input), one per PageID.
''' The program's globals point at it.
''' </summary>
Friend NotInheritable Class DataFolder
    Implements IDisposable

    ''' <summary>
    ''' Path is the per-instance temp folder; every global path points into it, and Dispose deletes
    ''' it.
    ''' </summary>
    Public ReadOnly Path As String

    ''' <summary>
    ''' InIntCustomers may be 0; both insert loops are then skipped and the tables stay empty.
    ''' </summary>
    Public Sub New(ByVal InIntCustomers As Integer)
        Dim StrSchema As String = IO.Path.GetFullPath(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(DataFolder).Assembly.Location), "..", "..", "..", "data-schema"))
        Path = IO.Path.Combine(IO.Path.GetTempPath(), "ctm20test_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(IO.Path.Combine(Path, "TEMP"))
        System.Data.OleDb.JetData.MakeDatabase(IO.Path.Combine(StrSchema, "AllData.sql"), IO.Path.Combine(Path, "AllData.mdb"))
        ' TempDat1.mdb is created inside TEMP, the place that PubStrTmpFullName1 is pointed at
        ' below.
        System.Data.OleDb.JetData.MakeDatabase(IO.Path.Combine(StrSchema, "TempDat1.sql"), IO.Path.Combine(Path, "TEMP", "TempDat1.mdb"))
        System.Data.OleDb.JetData.MakeDatabase(IO.Path.Combine(StrSchema, "PostNo.sql"), IO.Path.Combine(Path, "PostNo.mdb"))

        Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & IO.Path.Combine(Path, "AllData.mdb"))
            cn.Open()
            For i As Integer = 1 To InIntCustomers
                ' For example, i = 13 gives code 13, name 顧客13, PostNo '100-0003' (13 Mod 10 = 3)
                ' and Banchi '13-1', so postcodes repeat every ten customers.
                Using cmd As New Mono.Data.Sqlite.SqliteCommand("INSERT INTO TblMfCustomer (CustomerCd,KbnCustomer,CutomerName,PostNo,PrefName,CityName,ChoikiName,Banchi,DeleteFlg) VALUES (" & i & ",'0','顧客" & i & "','100-000" & (i Mod 10) & "','東京都','千代田区','千代田','" & i & "-1','0')", cn)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
        Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & IO.Path.Combine(Path, "TEMP", "TempDat1.mdb"))
            cn.Open()
            For i As Integer = 1 To InIntCustomers
                ' PageID = i gives one page per customer; the postcode has no hyphen here, and for
                ' i = 2 YobiMemo1 is '顧客2 様' and FootNotes is '備考2'.
                Using cmd As New Mono.Data.Sqlite.SqliteCommand("INSERT INTO TmpMfCustomer (CustomerCD,FootNotes,PageID,SortID,StartID,PostNo,Adress1,CutomerName1,CutomerName4,CutomerName5,YobiMemo1) VALUES (" & i & ",'備考" & i & "'," & i & ",1,1,'100000" & (i Mod 10) & "','東京都千代田区千代田" & i & "-1','顧客" & i & "','様','1','顧客" & i & " 様')", cn)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using

        ' The globals are set only after the rows are written; unlike the CTM00010 helper, no
        ' database connection is opened here.
        CTM00020.ComMjVariable.PubStrDataPath = Path & "\"
        CTM00020.ComMjVariable.PubStrCurrentPath = Path & "\"
        CTM00020.ComMjVariable.PubStrPostNoPath = Path & "\"
        ' The temp database's full name is built with backslashes.
        CTM00020.ComMjVariable.PubStrTmpFullName1 = Path & "\TEMP\TempDat1.mdb"
        CTM00020.ComMjVariable.PubBlnDemo = False
    End Sub

    ''' <summary>Rows of a table in TEMP\TempDat1.mdb (column name -> value as text).</summary>
    Public Function TempRows(ByVal InStrSql As String) As List(Of Dictionary(Of String, String))
        ' Every value is stored as text through ToString, and a repeated column name keeps the
        ' last value; a statement that returns no rows, such as a DELETE, gives an empty list.
        Dim rows As New List(Of Dictionary(Of String, String))
        Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & IO.Path.Combine(Path, "TEMP", "TempDat1.mdb"))
            cn.Open()
            Using cmd As New Mono.Data.Sqlite.SqliteCommand(InStrSql, cn), rd = cmd.ExecuteReader()
                While rd.Read()
                    Dim row As New Dictionary(Of String, String)
                    For c As Integer = 0 To rd.FieldCount - 1
                        row(rd.GetName(c)) = rd(c).ToString()
                    Next
                    rows.Add(row)
                End While
            End Using
        End Using
        Return rows
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            ' Each database is closed only if the code under test left its open flag set, and any
            ' error is swallowed so the folder is still deleted.
            If CTM00020.ComMjOLE.PubBlnOpenModeData Then CTM00020.ComMjOLE.S_JetMdbCloseDataMdb()
            If CTM00020.ComMjOLE.PubBlnOpenModeTemp1 Then CTM00020.ComMjOLE.S_JetMdbCloseTempMdb1()
        Catch ex As Exception
        End Try
        Try
            IO.Directory.Delete(Path, True)
        Catch ex As Exception
        End Try
    End Sub
End Class
