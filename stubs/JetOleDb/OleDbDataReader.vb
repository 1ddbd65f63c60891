' Stand-in for System.Data.OleDb.OleDbDataReader (Jet OLE DB provider). Reads rows of the SQLite result and hands
' the values back as Jet types, by each column's declared type: Date columns as DateTime, CURRENCY as Decimal,
' LONG as Integer, YESNO as Boolean, Null as DBNull. The rows are read in full when the command runs and the SQLite
' statement is released at once: Jet holds no lock for a reader that the code leaves open; SQLite would (a shared lock
' that keeps every other connection from writing the file).
Option Strict Off
Option Explicit On

Imports System.Collections
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.Common
Imports System.Linq
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Serves a result set held entirely in memory. The constructor records names, Jet kinds and
    ''' field types, copies every row, then closes the SQLite reader and disposes its command. Later
    ''' calls never touch the database, and Read only moves an index over the copied rows.
    ''' </summary>
    Public NotInheritable Class OleDbDataReader
        Inherits DbDataReader

        Private ReadOnly mCommand As OleDbCommand
        ''' <summary>
        ''' Only CloseConnection is acted on; SchemaOnly, SingleRow and the other flags, which the
        ''' real reader honours, change nothing, and every row is still read.
        ''' </summary>
        Private ReadOnly mBehavior As CommandBehavior
        Private ReadOnly mAffected As Integer
        Private mClosed As Boolean
        Private mKinds() As JetKind
        Private mNames() As String
        Private mBaseTables() As String
        Private mTypes() As Type
        Private ReadOnly mRows As New List(Of Object())
        Private mPos As Integer = -1
        Private mHasRow As Boolean

        Friend Sub New(ByVal command As OleDbCommand, ByVal sc As SqliteCommand, ByVal reader As SqliteDataReader, ByVal behavior As CommandBehavior, ByVal affected As Integer)
            mCommand = command
            mBehavior = behavior
            mAffected = affected
            Try
                Dim n As Integer = reader.FieldCount
                ReDim mKinds(n - 1)
                ReDim mNames(n - 1)
                ReDim mBaseTables(n - 1)
                ReDim mTypes(n - 1)
                For i As Integer = 0 To n - 1
                    mNames(i) = reader.GetName(i)
                    mKinds(i) = JetValues.KindOfDeclared(SafeDeclType(reader, i))
                Next
                If mNames.Distinct(StringComparer.OrdinalIgnoreCase).Count() < n Then
                    Try
                        Dim st As DataTable = reader.GetSchemaTable()
                        For r As Integer = 0 To Math.Min(st.Rows.Count, n) - 1
                            If st.Columns.Contains("BaseTableName") Then mBaseTables(r) = st.Rows(r)("BaseTableName").ToString()
                        Next
                    Catch
                    End Try
                End If
                While reader.Read()
                    Dim row(n - 1) As Object
                    For i As Integer = 0 To n - 1
                        row(i) = JetValues.ReadValue(reader, i, mKinds(i))
                    Next
                    mRows.Add(row)
                End While
                For i As Integer = 0 To n - 1
                    mTypes(i) = JetValues.TypeOfKind(mKinds(i))
                    ' A column without a declared kind takes its type from its values: values 1
                    ' and 2.5 give Double, with the 1 stored as 1.0, and a column holding only
                    ' nulls gives Object.
                    If mTypes(i) Is Nothing Then mTypes(i) = TypeOfValues(i)
                Next
            Finally
                reader.Close()
                sc.Dispose()
            End Try
        End Sub

        Private Shared Function SafeDeclType(ByVal reader As SqliteDataReader, ByVal i As Integer) As String
            Try
                Return reader.GetDataTypeName(i)
            Catch
                Return ""
            End Try
        End Function

        ''' <summary>The type of an expression column, from its values: Integer, Double, String, or Object when mixed.</summary>
        Private Function TypeOfValues(ByVal i As Integer) As Type
            Dim t As Type = Nothing
            For Each row As Object() In mRows
                Dim v As Object = row(i)
                If TypeOf v Is DBNull Then Continue For
                Dim vt As Type = v.GetType()
                If t Is Nothing Then
                    t = vt
                ElseIf t IsNot vt Then
                    If IsNumber(t) AndAlso IsNumber(vt) Then
                        t = GetType(Double)
                    Else
                        Return GetType(Object)
                    End If
                End If
            Next
            If t Is Nothing Then Return GetType(Object)
            If t Is GetType(Double) Then
                ' a column that mixes whole and fractional numbers is Double throughout
                For Each row As Object() In mRows
                    If TypeOf row(i) Is Integer OrElse TypeOf row(i) Is Long Then row(i) = Convert.ToDouble(row(i))
                Next
            End If
            Return t
        End Function

        Private Shared Function IsNumber(ByVal t As Type) As Boolean
            Return t Is GetType(Integer) OrElse t Is GetType(Long) OrElse t Is GetType(Double)
        End Function

        Private Sub CheckOpen()
            If mClosed Then Throw New InvalidOperationException("Invalid attempt to read when reader is closed.")
        End Sub

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return 0
            End Get
        End Property

        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                CheckOpen()
                Return mNames.Length
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                CheckOpen()
                Return mRows.Count > 0
            End Get
        End Property

        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return mClosed
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return mAffected
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return GetValue(ordinal)
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return GetValue(GetOrdinal(name))
            End Get
        End Property

        Public Overrides Function Read() As Boolean
            CheckOpen()
            If mPos < mRows.Count Then mPos += 1
            mHasRow = mPos < mRows.Count
            Return mHasRow
        End Function

        Public Overrides Function NextResult() As Boolean
            CheckOpen()
            Return False
        End Function

        Public Overrides Sub Close()
            If mClosed Then Return
            mClosed = True
            If (mBehavior And CommandBehavior.CloseConnection) <> 0 AndAlso mCommand.Connection IsNot Nothing Then
                mCommand.Connection.Close()
            End If
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

        Public Overrides Function GetName(ByVal ordinal As Integer) As String
            CheckOpen()
            Return mNames(ordinal)
        End Function

        Public Overrides Function GetOrdinal(ByVal name As String) As Integer
            CheckOpen()
            For i As Integer = 0 To mNames.Length - 1
                If String.Equals(mNames(i), name, StringComparison.OrdinalIgnoreCase) Then Return i
            Next
            ' Jet names a column "Table.Column" when two tables give the same column name.
            Dim dot As Integer = name.LastIndexOf("."c)
            ' Unlike the real reader, which matches only the column name itself, this falls back
            ' to qualified names: "Orders.ID" picks the ID column whose base table is Orders, else
            ' the first ID column. Base tables are known only when two column names clash.
            If dot > 0 Then
                Dim col As String = name.Substring(dot + 1).Trim("["c, "]"c)
                Dim tbl As String = name.Substring(0, dot).Trim("["c, "]"c)
                Dim first As Integer = -1
                For i As Integer = 0 To mNames.Length - 1
                    If String.Equals(mNames(i), col, StringComparison.OrdinalIgnoreCase) Then
                        If first < 0 Then first = i
                        If String.Equals(If(mBaseTables(i), ""), tbl, StringComparison.OrdinalIgnoreCase) Then Return i
                    End If
                Next
                If first >= 0 Then Return first
            End If
            ' a plain name that only stands qualified ("Table.Name", when two tables give it)
            For i As Integer = 0 To mNames.Length - 1
                If mNames(i).EndsWith("." & name, StringComparison.OrdinalIgnoreCase) Then Return i
            Next
            ' Jet names an unnamed expression column Expr1000, Expr1001, ...
            If name.StartsWith("Expr1", StringComparison.OrdinalIgnoreCase) AndAlso name.Length = 8 Then
                Dim n As Integer
                ' "Expr1002" gives ordinal 2 whatever that column is named, provided the result
                ' has at least three columns.
                If Integer.TryParse(name.Substring(5), n) AndAlso n - 1000 >= 0 AndAlso n - 1000 < mNames.Length Then Return n - 1000
            End If
            Throw New IndexOutOfRangeException(name)
        End Function

        Private Sub CheckRow()
            CheckOpen()
            If Not mHasRow Then Throw New InvalidOperationException("No data exists for the row/column.")
        End Sub

        Public Overrides Function GetValue(ByVal ordinal As Integer) As Object
            CheckRow()
            Return mRows(mPos)(ordinal)
        End Function

        Public Overrides Function GetValues(ByVal values() As Object) As Integer
            CheckRow()
            Dim n As Integer = Math.Min(values.Length, mNames.Length)
            For i As Integer = 0 To n - 1
                values(i) = GetValue(i)
            Next
            Return n
        End Function

        Public Overrides Function IsDBNull(ByVal ordinal As Integer) As Boolean
            Return TypeOf GetValue(ordinal) Is DBNull
        End Function

        Public Overrides Function GetFieldType(ByVal ordinal As Integer) As Type
            CheckOpen()
            Return mTypes(ordinal)
        End Function

        Public Overrides Function GetDataTypeName(ByVal ordinal As Integer) As String
            CheckOpen()
            Return JetValues.OleDbTypeNameOf(GetFieldType(ordinal))
        End Function

        Public Overrides Function GetBoolean(ByVal ordinal As Integer) As Boolean
            ' The typed getters convert with Visual Basic casts, so GetInt32 on a Double 2.5
            ' returns 2, and only GetString is strict; the real reader throws InvalidCastException
            ' when the column's type differs.
            Return CBool(GetValue(ordinal))
        End Function

        Public Overrides Function GetByte(ByVal ordinal As Integer) As Byte
            Return CByte(GetValue(ordinal))
        End Function

        Public Overrides Function GetBytes(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Byte, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Dim data() As Byte = TryCast(GetValue(ordinal), Byte())
            If data Is Nothing Then Return 0
            If buffer Is Nothing Then Return data.Length
            Dim n As Integer = CInt(Math.Max(0, Math.Min(length, data.Length - dataOffset)))
            Array.Copy(data, CInt(dataOffset), buffer, bufferOffset, n)
            Return n
        End Function

        Public Overrides Function GetChar(ByVal ordinal As Integer) As Char
            Return CStr(GetValue(ordinal))(0)
        End Function

        Public Overrides Function GetChars(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Char, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Dim s As String = CStr(GetValue(ordinal))
            If buffer Is Nothing Then Return s.Length
            Dim n As Integer = CInt(Math.Max(0, Math.Min(length, s.Length - dataOffset)))
            s.CopyTo(CInt(dataOffset), buffer, bufferOffset, n)
            Return n
        End Function

        Public Overrides Function GetDateTime(ByVal ordinal As Integer) As DateTime
            Return CDate(GetValue(ordinal))
        End Function

        Public Overrides Function GetDecimal(ByVal ordinal As Integer) As Decimal
            Return CDec(GetValue(ordinal))
        End Function

        Public Overrides Function GetDouble(ByVal ordinal As Integer) As Double
            Return CDbl(GetValue(ordinal))
        End Function

        Public Overrides Function GetFloat(ByVal ordinal As Integer) As Single
            Return CSng(GetValue(ordinal))
        End Function

        Public Overrides Function GetGuid(ByVal ordinal As Integer) As Guid
            Dim v As Object = GetValue(ordinal)
            If TypeOf v Is Guid Then Return DirectCast(v, Guid)
            Return New Guid(v.ToString())
        End Function

        Public Overrides Function GetInt16(ByVal ordinal As Integer) As Short
            Return CShort(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt32(ByVal ordinal As Integer) As Integer
            Return CInt(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt64(ByVal ordinal As Integer) As Long
            Return CLng(GetValue(ordinal))
        End Function

        Public Overrides Function GetString(ByVal ordinal As Integer) As String
            Dim v As Object = GetValue(ordinal)
            If TypeOf v Is String Then Return DirectCast(v, String)
            Throw New InvalidCastException("Specified cast is not valid.")
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator
            Return New DbEnumerator(Me, (mBehavior And CommandBehavior.CloseConnection) <> 0)
        End Function

        Public Overrides Function GetSchemaTable() As DataTable
            CheckOpen()
            Dim t As New DataTable("SchemaTable")
            t.Columns.Add("ColumnName", GetType(String))
            t.Columns.Add("ColumnOrdinal", GetType(Integer))
            t.Columns.Add("ColumnSize", GetType(Integer))
            t.Columns.Add("NumericPrecision", GetType(Short))
            t.Columns.Add("NumericScale", GetType(Short))
            t.Columns.Add("DataType", GetType(Type))
            t.Columns.Add("ProviderType", GetType(Integer))
            t.Columns.Add("IsLong", GetType(Boolean))
            t.Columns.Add("AllowDBNull", GetType(Boolean))
            t.Columns.Add("IsReadOnly", GetType(Boolean))
            t.Columns.Add("IsRowVersion", GetType(Boolean))
            t.Columns.Add("IsUnique", GetType(Boolean))
            t.Columns.Add("IsKey", GetType(Boolean))
            t.Columns.Add("IsAutoIncrement", GetType(Boolean))
            t.Columns.Add("BaseSchemaName", GetType(String))
            t.Columns.Add("BaseCatalogName", GetType(String))
            t.Columns.Add("BaseTableName", GetType(String))
            t.Columns.Add("BaseColumnName", GetType(String))
            For i As Integer = 0 To mNames.Length - 1
                Dim r As DataRow = t.NewRow()
                r("ColumnName") = mNames(i)
                r("ColumnOrdinal") = i
                ' Schema rows carry fixed values: size 255 for text and 8 for all else, every
                ' column nullable, and none a key, unique or auto-increment. The real reader
                ' reports each column's own values.
                r("ColumnSize") = If(mKinds(i) = JetKind.Text, 255, 8)
                r("DataType") = GetFieldType(i)
                r("ProviderType") = CInt(JetValues.OleDbTypeOf(GetFieldType(i)))
                r("IsLong") = False
                r("AllowDBNull") = True
                r("IsReadOnly") = False
                r("IsRowVersion") = False
                r("IsUnique") = False
                r("IsKey") = False
                r("IsAutoIncrement") = False
                r("BaseTableName") = If(mBaseTables(i), "")
                r("BaseColumnName") = mNames(i)
                t.Rows.Add(r)
            Next
            Return t
        End Function

    End Class

End Namespace
