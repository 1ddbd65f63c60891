' Stand-in for System.Data.OleDb.OleDbConnection (Jet OLE DB provider "Microsoft.Jet.OLEDB.4.0", Access .mdb files).
' Mono's System.Data.OleDb is not implemented; here the .mdb named in "Data Source=" is a SQLite file at that path,
' opened through Mono.Data.Sqlite. The password and Mode parts of the connection string are read and ignored.
Option Strict Off
Option Explicit On

Imports System.Data
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Opens the SQLite file named by Data Source in place of an Access database. It keeps at most
    ''' one unfinished transaction, which Close rolls back, ignoring any error from the rollback.
    ''' The provider name and server version are fixed strings.
    ''' </summary>
    Public NotInheritable Class OleDbConnection
        Inherits DbConnection
        Implements ICloneable

        Private mConnectionString As String = ""
        Private mDataSource As String = ""
        Private mSqlite As SqliteConnection
        Private mState As ConnectionState = ConnectionState.Closed
        Friend CurrentTransaction As OleDbTransaction

        Shared Sub New()
            JetFunctions.RegisterAll()
        End Sub

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return mConnectionString
            End Get
            Set(ByVal value As String)
                If mState <> ConnectionState.Closed Then
                    Throw New InvalidOperationException("Not allowed to change the 'ConnectionString' property. The connection's current state is open.")
                End If
                mConnectionString = If(value, "")
                mDataSource = JetPaths.DataSourceOf(mConnectionString)
            End Set
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource As String
            Get
                Return mDataSource
            End Get
        End Property

        Public ReadOnly Property Provider As String
            Get
                Return "Microsoft.Jet.OLEDB.4.0"
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                Return "04.00.0000"
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return mState
            End Get
        End Property

        Public Overrides ReadOnly Property ConnectionTimeout As Integer
            Get
                Return 15
            End Get
        End Property

        ''' <summary>The SQLite connection underneath (open only while this connection is open).</summary>
        Friend ReadOnly Property Sqlite As SqliteConnection
            Get
                If mState <> ConnectionState.Open OrElse mSqlite Is Nothing Then
                    Throw New InvalidOperationException("The connection's current state is closed.")
                End If
                Return mSqlite
            End Get
        End Property

        Public Overrides Sub Open()
            If mState = ConnectionState.Open Then
                Throw New InvalidOperationException("The connection was not closed. The connection's current state is open.")
            End If
            If mDataSource = "" Then
                Throw New InvalidOperationException("The ConnectionString property has not been initialized.")
            End If
            Dim path As String = JetPaths.LocalPath(mDataSource)
            If Not IO.File.Exists(path) Then
                Throw New OleDbException("Could not find file '" & mDataSource & "'.")
            End If
            mSqlite = JetData.OpenSqlite(path)
            mState = ConnectionState.Open
            OnStateChange(New StateChangeEventArgs(ConnectionState.Closed, ConnectionState.Open))
        End Sub

        Public Overrides Sub Close()
            If mSqlite IsNot Nothing Then
                Try
                    If CurrentTransaction IsNot Nothing Then CurrentTransaction.RollbackQuiet()
                Catch
                End Try
                CurrentTransaction = Nothing
                JetData.CloseSqlite(mSqlite)
                mSqlite = Nothing
            End If
            If mState <> ConnectionState.Closed Then
                mState = ConnectionState.Closed
                OnStateChange(New StateChangeEventArgs(ConnectionState.Open, ConnectionState.Closed))
            End If
        End Sub

        Public Overrides Sub ChangeDatabase(ByVal value As String)
            Throw New NotSupportedException("ChangeDatabase is not supported by the Jet provider.")
        End Sub

        Public Shadows Function BeginTransaction() As OleDbTransaction
            Return BeginTransaction(IsolationLevel.ReadCommitted)
        End Function

        Public Shadows Function BeginTransaction(ByVal isolationLevel As IsolationLevel) As OleDbTransaction
            Dim cn As SqliteConnection = Sqlite
            If CurrentTransaction IsNot Nothing AndAlso Not CurrentTransaction.Finished Then
                Throw New InvalidOperationException("OleDbConnection does not support parallel transactions.")
            End If
            ' The isolation level is not passed to the SQLite transaction, which starts the same
            ' way for any level; the real connection asks the provider for the requested level.
            CurrentTransaction = New OleDbTransaction(Me, cn.BeginTransaction(), isolationLevel)
            Return CurrentTransaction
        End Function

        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            Return BeginTransaction(isolationLevel)
        End Function

        Public Shadows Function CreateCommand() As OleDbCommand
            Return New OleDbCommand("", Me)
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return CreateCommand()
        End Function

        ''' <summary>Schema rowsets as Jet answers them: Tables (TABLE / VIEW / SYSTEM TABLE), Views, Columns, Indexes.</summary>
        Public Function GetOleDbSchemaTable(ByVal schema As Guid, ByVal restrictions As Object()) As DataTable
            Return JetSchema.GetSchemaTable(Me, schema, restrictions)
        End Function

        Public Function Clone() As Object Implements ICloneable.Clone
            Return New OleDbConnection(mConnectionString)
        End Function

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
