' Stand-in for System.Data.OleDb.OleDbDataAdapter, OleDbException and OleDbSchemaGuid (Jet OLE DB provider),
' working on the SQLite file of the .mdb path (see OleDbConnection.vb).
Option Strict Off
Option Explicit On

Imports System.Data
Imports System.Data.Common

Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbDataAdapter
        Inherits DbDataAdapter

        Public Sub New()
        End Sub

        Public Sub New(ByVal selectCommand As OleDbCommand)
            MyBase.SelectCommand = selectCommand
        End Sub

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            Me.New(New OleDbCommand(selectCommandText, selectConnection))
        End Sub

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnectionString As String)
            Me.New(New OleDbCommand(selectCommandText, New OleDbConnection(selectConnectionString)))
        End Sub

        Public Shadows Property SelectCommand As OleDbCommand
            Get
                Return DirectCast(MyBase.SelectCommand, OleDbCommand)
            End Get
            Set(ByVal value As OleDbCommand)
                MyBase.SelectCommand = value
            End Set
        End Property

        Public Shadows Property InsertCommand As OleDbCommand
            Get
                Return DirectCast(MyBase.InsertCommand, OleDbCommand)
            End Get
            Set(ByVal value As OleDbCommand)
                MyBase.InsertCommand = value
            End Set
        End Property

        Public Shadows Property UpdateCommand As OleDbCommand
            Get
                Return DirectCast(MyBase.UpdateCommand, OleDbCommand)
            End Get
            Set(ByVal value As OleDbCommand)
                MyBase.UpdateCommand = value
            End Set
        End Property

        Public Shadows Property DeleteCommand As OleDbCommand
            Get
                Return DirectCast(MyBase.DeleteCommand, OleDbCommand)
            End Get
            Set(ByVal value As OleDbCommand)
                MyBase.DeleteCommand = value
            End Set
        End Property

    End Class

    <Serializable()>
    Public NotInheritable Class OleDbException
        Inherits DbException

        Private Const E_FAIL As Integer = -2147467259

        Friend Sub New(ByVal message As String)
            MyBase.New(message, E_FAIL)
        End Sub

        Friend Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
            HResult = E_FAIL
        End Sub

        ''' <summary>
        ''' In this stub ErrorCode is always E_FAIL, whatever went wrong. The real OleDbException
        ''' reports the provider's own HRESULT.
        ''' </summary>
        Public Overrides ReadOnly Property ErrorCode As Integer
            Get
                Return E_FAIL
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Only six schema GUIDs are defined here. The real OleDbSchemaGuid has many more, such as
    ''' Foreign_Keys and Catalogs.
    ''' </summary>
    Public NotInheritable Class OleDbSchemaGuid
        Private Sub New()
        End Sub
        Public Shared ReadOnly Tables As New Guid("c8b52229-5cf3-11ce-ade5-00aa0044773d")
        Public Shared ReadOnly Columns As New Guid("c8b52214-5cf3-11ce-ade5-00aa0044773d")
        Public Shared ReadOnly Views As New Guid("c8b5222d-5cf3-11ce-ade5-00aa0044773d")
        Public Shared ReadOnly Indexes As New Guid("c8b5221e-5cf3-11ce-ade5-00aa0044773d")
        Public Shared ReadOnly Primary_Keys As New Guid("c8b5222b-5cf3-11ce-ade5-00aa0044773d")
        Public Shared ReadOnly Procedures As New Guid("c8b52224-5cf3-11ce-ade5-00aa0044773d")
    End Class

End Namespace
