' Stand-in for System.Data.OleDb.OleDbCommand (Jet OLE DB provider). The Jet SQL text is translated to SQLite
' (JetSql.vb) and run on the connection's SQLite file; '?' and @Name parameters are filled by position.
Option Strict Off
Option Explicit On

Imports System.Collections.Generic
Imports System.Data
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Runs Jet command text on the connection's SQLite file. Each execute translates the text and
    ''' runs every step but the last as an action. For a reader, the last step becomes a fully
    ''' buffered OleDbDataReader. SQLite errors are rewrapped as OleDb errors.
    ''' </summary>
    Public NotInheritable Class OleDbCommand
        Inherits DbCommand
        Implements ICloneable

        Private mText As String = ""
        Private mConnection As OleDbConnection
        Private mTransaction As OleDbTransaction
        Private ReadOnly mParameters As New OleDbParameterCollection()
        Private mTimeout As Integer = 30
        Private mType As CommandType = CommandType.Text
        Private mDesignTimeVisible As Boolean = True
        Private mUpdatedRowSource As UpdateRowSource = UpdateRowSource.Both

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String)
            mText = If(cmdText, "")
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            mText = If(cmdText, "")
            mConnection = connection
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection, ByVal transaction As OleDbTransaction)
            mText = If(cmdText, "")
            mConnection = connection
            mTransaction = transaction
        End Sub

        Public Overrides Property CommandText As String
            Get
                Return mText
            End Get
            Set(ByVal value As String)
                mText = If(value, "")
            End Set
        End Property

        Public Overrides Property CommandTimeout As Integer
            Get
                Return mTimeout
            End Get
            Set(ByVal value As Integer)
                ' Any value is kept here, negative ones too; the real OleDbCommand throws
                ' ArgumentException for a timeout below zero.
                mTimeout = value
            End Set
        End Property

        Public Overrides Property CommandType As CommandType
            Get
                Return mType
            End Get
            Set(ByVal value As CommandType)
                ' Any value is stored here, whereas the real command throws
                ' ArgumentOutOfRangeException for a value outside the CommandType enumeration.
                mType = value
            End Set
        End Property

        Public Shadows Property Connection As OleDbConnection
            Get
                Return mConnection
            End Get
            Set(ByVal value As OleDbConnection)
                mConnection = value
            End Set
        End Property

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return mConnection
            End Get
            Set(ByVal value As DbConnection)
                mConnection = DirectCast(value, OleDbConnection)
            End Set
        End Property

        Public Shadows Property Transaction As OleDbTransaction
            Get
                Return mTransaction
            End Get
            Set(ByVal value As OleDbTransaction)
                mTransaction = value
            End Set
        End Property

        Protected Overrides Property DbTransaction As DbTransaction
            Get
                Return mTransaction
            End Get
            Set(ByVal value As DbTransaction)
                mTransaction = DirectCast(value, OleDbTransaction)
            End Set
        End Property

        Public Shadows ReadOnly Property Parameters As OleDbParameterCollection
            Get
                Return mParameters
            End Get
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return mParameters
            End Get
        End Property

        Public Overrides Property DesignTimeVisible As Boolean
            Get
                Return mDesignTimeVisible
            End Get
            Set(ByVal value As Boolean)
                mDesignTimeVisible = value
            End Set
        End Property

        Public Overrides Property UpdatedRowSource As UpdateRowSource
            Get
                Return mUpdatedRowSource
            End Get
            Set(ByVal value As UpdateRowSource)
                mUpdatedRowSource = value
            End Set
        End Property

        Public Shadows Function CreateParameter() As OleDbParameter
            Return New OleDbParameter()
        End Function

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return CreateParameter()
        End Function

        Public Overrides Sub Cancel()
        End Sub

        ''' <summary>
        ''' Prepare does nothing here; the real command checks its connection and transaction and
        ''' throws when the connection is not open.
        ''' </summary>
        Public Overrides Sub Prepare()
        End Sub

        Public Function Clone() As Object Implements ICloneable.Clone
            Dim c As New OleDbCommand(mText, mConnection, mTransaction)
            For Each p As OleDbParameter In mParameters
                c.Parameters.Add(DirectCast(p.Clone(), OleDbParameter))
            Next
            ' The clone keeps the default DesignTimeVisible and UpdatedRowSource, where the real
            ' Clone copies both from this command.
            c.mTimeout = mTimeout
            c.mType = mType
            Return c
        End Function

        Private Function OpenSqlite(ByVal method As String) As SqliteConnection
            If mConnection Is Nothing Then
                Throw New InvalidOperationException(method & ": Connection property has not been initialized.")
            End If
            If mConnection.State <> ConnectionState.Open Then
                Throw New InvalidOperationException(method & " requires an open and available Connection. The connection's current state is closed.")
            End If
            Return mConnection.Sqlite
        End Function

        Private Function SqlText() As String
            If mType = CommandType.TableDirect Then Return "SELECT * FROM [" & mText & "]"
            ' A stored procedure becomes a select of every row from the object of that name, not a
            ' call of the procedure.
            If mType = CommandType.StoredProcedure Then Return "SELECT * FROM [" & mText & "]"
            Return mText
        End Function

        ''' <summary>Makes the SQLite command of one translated step with the OleDb parameters bound by position.</summary>
        Private Function MakeSqliteCommand(ByVal cn As SqliteConnection, ByVal stepSql As String, ByVal tr As JetTranslation) As SqliteCommand
            Dim sc As New SqliteCommand(stepSql, cn)
            sc.CommandTimeout = mTimeout
            Dim list As List(Of OleDbParameter) = mParameters.ToList()
            For k As Integer = 1 To tr.ParameterCount
                If k > list.Count Then
                    sc.Dispose()
                    Throw New OleDbException("No value given for one or more required parameters.")
                End If
                If stepSql.IndexOf("@p" & k.ToString() & "_", StringComparison.Ordinal) >= 0 Then
                    sc.Parameters.Add(New SqliteParameter("@p" & k.ToString() & "_", JetValues.ToSqlite(list(k - 1).Value)))
                End If
            Next
            Return sc
        End Function

        Private Sub RunAction(ByVal cn As SqliteConnection, ByVal st As JetStep, ByVal tr As JetTranslation, ByRef affected As Integer)
            If st.Action IsNot Nothing Then
                st.Action(cn)
                Return
            End If
            Using sc As SqliteCommand = MakeSqliteCommand(cn, st.Sql, tr)
                Dim n As Integer = sc.ExecuteNonQuery()
                If st.CountsRows Then affected = If(affected < 0, 0, affected) + n
            End Using
        End Sub

        Public Overrides Function ExecuteNonQuery() As Integer
            Dim cn As SqliteConnection = OpenSqlite("ExecuteNonQuery")
            Dim tr As JetTranslation = JetSql.Translate(SqlText())
            Dim affected As Integer = -1
            Try
                For Each st As JetStep In tr.Steps
                    RunAction(cn, st, tr, affected)
                Next
            Catch ex As SqliteException
                Throw JetErrors.Wrap(ex, mText)
            End Try
            If affected < 0 AndAlso Not tr.IsDdl Then affected = 0
            Return affected
        End Function

        Public Shadows Function ExecuteReader() As OleDbDataReader
            Return ExecuteReader(CommandBehavior.Default)
        End Function

        Public Shadows Function ExecuteReader(ByVal behavior As CommandBehavior) As OleDbDataReader
            Dim cn As SqliteConnection = OpenSqlite("ExecuteReader")
            Dim tr As JetTranslation = JetSql.Translate(SqlText())
            Dim affected As Integer = -1
            Try
                For i As Integer = 0 To tr.Steps.Count - 2
                    RunAction(cn, tr.Steps(i), tr, affected)
                Next
                Dim last As JetStep = tr.Steps(tr.Steps.Count - 1)
                If last.Action IsNot Nothing Then
                    RunAction(cn, last, tr, affected)
                    Dim empty As SqliteCommand = New SqliteCommand("SELECT 1 WHERE 0", cn)
                    Return New OleDbDataReader(Me, empty, empty.ExecuteReader(), behavior, affected)
                End If
                Dim sc As SqliteCommand = MakeSqliteCommand(cn, last.Sql, tr)
                Dim rd As SqliteDataReader
                Try
                    rd = sc.ExecuteReader()
                Catch
                    sc.Dispose()
                    Throw
                End Try
                Return New OleDbDataReader(Me, sc, rd, behavior, If(last.CountsRows, rd.RecordsAffected, -1))
            Catch ex As SqliteException
                Throw JetErrors.Wrap(ex, mText)
            End Try
        End Function

        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            Return ExecuteReader(behavior)
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Using rd As OleDbDataReader = ExecuteReader()
                If rd.Read() AndAlso rd.FieldCount > 0 Then
                    Return rd.GetValue(0)
                End If
            End Using
            Return Nothing
        End Function

    End Class

End Namespace
