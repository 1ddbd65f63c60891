' Stand-in for JRO (Microsoft Jet and Replication Objects, JRO.JetEngineClass) and the ADODB namespace, as the
' programs call them: ComMjOLE.P_MdbCompress compacts an .mdb with JetEngineClass.CompactDatabase; frm_InportGoods
' imports ADODB and uses none of its members. An .mdb is a SQLite file (stubs/JetOleDb): compacting writes a
' compacted copy of the source database to the target file ("VACUUM INTO").
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports Mono.Data.Sqlite

Namespace Global.JRO

    Public Class JetEngineClass

        ''' <summary>Compacts the database named by SourceConnection's Data Source into a new file named by
        ''' Destconnection's Data Source (the last Data Source of each string counts). The target must not exist.</summary>
        Public Overridable Sub CompactDatabase(ByVal SourceConnection As String, ByVal Destconnection As String)
            Dim src As String = JetPaths.DataSourceOf(SourceConnection)
            Dim dst As String = JetPaths.DataSourceOf(Destconnection)
            Dim srcPath As String = JetPaths.LocalPath(src)
            Dim dstPath As String = JetPaths.LocalPath(dst)
            If Not IO.File.Exists(srcPath) Then
                Throw New OleDbException("Could not find file '" & src & "'.")
            End If
            If IO.File.Exists(dstPath) Then
                Throw New OleDbException("Database already exists.")
            End If
            Using cn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & src & ";")
                cn.Open()
                Using cmd As New SqliteCommand("VACUUM INTO '" & dstPath.Replace("'", "''") & "'", cn.Sqlite)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        End Sub

    End Class

End Namespace

Namespace Global.ADODB
    ' Named by "Imports ADODB" in 013_HAN00020/src/frm_InportGoods*.vb; no member of it is called.
End Namespace
