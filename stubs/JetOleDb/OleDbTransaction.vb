' Stand-in for System.Data.OleDb.OleDbTransaction (Jet OLE DB provider): a SQLite transaction on the .mdb's SQLite file.
Option Strict Off
Option Explicit On

Imports System.Data
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' There is no Begin for nested transactions, which the real OleDbTransaction offers.
    ''' </summary>
    Public NotInheritable Class OleDbTransaction
        Inherits DbTransaction

        Private ReadOnly mConnection As OleDbConnection
        Private ReadOnly mLevel As IsolationLevel
        Private mInner As SqliteTransaction
        Friend Finished As Boolean

        Friend Sub New(ByVal connection As OleDbConnection, ByVal inner As SqliteTransaction, ByVal level As IsolationLevel)
            mConnection = connection
            mInner = inner
            mLevel = level
        End Sub

        Public Shadows ReadOnly Property Connection As OleDbConnection
            Get
                If Finished Then Return Nothing
                Return mConnection
            End Get
        End Property

        Protected Overrides ReadOnly Property DbConnection As DbConnection
            Get
                Return Connection
            End Get
        End Property

        Public Overrides ReadOnly Property IsolationLevel As IsolationLevel
            Get
                Return mLevel
            End Get
        End Property

        Public Overrides Sub Commit()
            CheckOpen()
            Try
                mInner.Commit()
            Catch ex As SqliteException
                Throw New OleDbException(ex.Message, ex)
            End Try
            Finish()
        End Sub

        Public Overrides Sub Rollback()
            CheckOpen()
            Try
                mInner.Rollback()
            Catch ex As SqliteException
                Throw New OleDbException(ex.Message, ex)
            End Try
            Finish()
        End Sub

        Friend Sub RollbackQuiet()
            If Finished Then Return
            Try
                mInner.Rollback()
            Catch
            End Try
            Finish()
        End Sub

        Private Sub CheckOpen()
            If Finished Then
                Throw New InvalidOperationException("This OleDbTransaction has completed; it is no longer usable.")
            End If
        End Sub

        Private Sub Finish()
            Finished = True
            If mConnection.CurrentTransaction Is Me Then mConnection.CurrentTransaction = Nothing
            mInner.Dispose()
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso Not Finished Then RollbackQuiet()
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
