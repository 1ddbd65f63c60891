' Stand-in for System.Data.OleDb.OleDbParameter, OleDbParameterCollection and OleDbType (Jet OLE DB provider).
' Parameters are positional as in OleDb: the n-th parameter fills the n-th '?' (or the n-th distinct @Name) of the SQL.
Option Strict Off
Option Explicit On

Imports System.Collections
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.Common

Namespace Global.System.Data.OleDb

    Public Enum OleDbType
        Empty = 0
        SmallInt = 2
        [Integer] = 3
        [Single] = 4
        [Double] = 5
        Currency = 6
        [Date] = 7
        BSTR = 8
        IDispatch = 9
        [Error] = 10
        [Boolean] = 11
        [Variant] = 12
        IUnknown = 13
        [Decimal] = 14
        TinyInt = 16
        UnsignedTinyInt = 17
        UnsignedSmallInt = 18
        UnsignedInt = 19
        BigInt = 20
        UnsignedBigInt = 21
        Filetime = 64
        Guid = 72
        Binary = 128
        [Char] = 129
        WChar = 130
        Numeric = 131
        DBDate = 133
        DBTime = 134
        DBTimeStamp = 135
        PropVariant = 138
        VarNumeric = 139
        VarChar = 200
        LongVarChar = 201
        VarWChar = 202
        LongVarWChar = 203
        VarBinary = 204
        LongVarBinary = 205
    End Enum

    Public NotInheritable Class OleDbParameter
        Inherits DbParameter
        Implements ICloneable

        Private mName As String = ""
        Private mValue As Object
        Private mOleDbType As OleDbType = OleDbType.VarWChar
        Private mTypeSet As Boolean
        Private mDirection As ParameterDirection = ParameterDirection.Input
        Private mNullable As Boolean
        Private mSize As Integer
        Private mSourceColumn As String = ""
        Private mSourceColumnNullMapping As Boolean
        Private mSourceVersion As DataRowVersion = DataRowVersion.Current

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String, ByVal value As Object)
            mName = name
            Me.Value = value
        End Sub

        Public Sub New(ByVal name As String, ByVal dataType As OleDbType)
            mName = name
            OleDbType = dataType
        End Sub

        Public Sub New(ByVal name As String, ByVal dataType As OleDbType, ByVal size As Integer)
            Me.New(name, dataType)
            mSize = size
        End Sub

        Public Sub New(ByVal name As String, ByVal dataType As OleDbType, ByVal size As Integer, ByVal srcColumn As String)
            Me.New(name, dataType, size)
            mSourceColumn = srcColumn
        End Sub

        Public Property OleDbType As OleDbType
            Get
                Return mOleDbType
            End Get
            Set(ByVal value As OleDbType)
                mOleDbType = value
                mTypeSet = True
            End Set
        End Property

        Public Overrides Property DbType As DbType
            Get
                ' This mapping is coarser than in the real OleDbParameter. TinyInt gives Byte
                ' where the real one gives SByte, and DBDate and DBTime give DateTime where it
                ' gives Date and Time. Char and WChar give AnsiString and String rather than the
                ' fixed-length kinds. UnsignedSmallInt, UnsignedInt and UnsignedBigInt fall to
                ' String rather than UInt16, UInt32 and UInt64.
                Select Case mOleDbType
                    Case OleDbType.Integer : Return DbType.Int32
                    Case OleDbType.SmallInt : Return DbType.Int16
                    Case OleDbType.TinyInt, OleDbType.UnsignedTinyInt : Return DbType.Byte
                    Case OleDbType.BigInt : Return DbType.Int64
                    Case OleDbType.Double : Return DbType.Double
                    Case OleDbType.Single : Return DbType.Single
                    Case OleDbType.Currency : Return DbType.Currency
                    Case OleDbType.Decimal, OleDbType.Numeric, OleDbType.VarNumeric : Return DbType.Decimal
                    Case OleDbType.Date, OleDbType.DBDate, OleDbType.DBTimeStamp, OleDbType.DBTime : Return DbType.DateTime
                    Case OleDbType.Boolean : Return DbType.Boolean
                    Case OleDbType.Binary, OleDbType.VarBinary, OleDbType.LongVarBinary : Return DbType.Binary
                    Case OleDbType.Guid : Return DbType.Guid
                    Case OleDbType.Char, OleDbType.VarChar, OleDbType.LongVarChar : Return DbType.AnsiString
                    Case Else : Return DbType.String
                End Select
            End Get
            Set(ByVal value As DbType)
                ' Setting DbType also differs from the real provider. Byte becomes TinyInt rather
                ' than UnsignedTinyInt, and the unsigned types widen to Integer or BigInt. Date
                ' and Time become Date rather than DBDate and DBTime, and Object becomes VarWChar
                ' rather than Variant.
                Select Case value
                    Case DbType.Int32, DbType.UInt16 : OleDbType = OleDbType.Integer
                    Case DbType.Int16 : OleDbType = OleDbType.SmallInt
                    Case DbType.Byte, DbType.SByte : OleDbType = OleDbType.TinyInt
                    Case DbType.Int64, DbType.UInt32, DbType.UInt64 : OleDbType = OleDbType.BigInt
                    Case DbType.Double : OleDbType = OleDbType.Double
                    Case DbType.Single : OleDbType = OleDbType.Single
                    Case DbType.Currency : OleDbType = OleDbType.Currency
                    Case DbType.Decimal, DbType.VarNumeric : OleDbType = OleDbType.Decimal
                    Case DbType.Date, DbType.DateTime, DbType.DateTime2, DbType.Time, DbType.DateTimeOffset : OleDbType = OleDbType.Date
                    Case DbType.Boolean : OleDbType = OleDbType.Boolean
                    Case DbType.Binary : OleDbType = OleDbType.VarBinary
                    Case DbType.Guid : OleDbType = OleDbType.Guid
                    Case DbType.AnsiString, DbType.AnsiStringFixedLength : OleDbType = OleDbType.VarChar
                    Case Else : OleDbType = OleDbType.VarWChar
                End Select
            End Set
        End Property

        ''' <summary>
        ''' After a reset the type stays VarWChar until Value is assigned again, even when a value
        ''' is already held. The real OleDbParameter infers the type from the current Value at once.
        ''' </summary>
        Public Overrides Sub ResetDbType()
            mOleDbType = OleDbType.VarWChar
            mTypeSet = False
        End Sub

        Public Overrides Property Direction As ParameterDirection
            Get
                Return mDirection
            End Get
            Set(ByVal value As ParameterDirection)
                mDirection = value
            End Set
        End Property

        Public Overrides Property IsNullable As Boolean
            Get
                Return mNullable
            End Get
            Set(ByVal value As Boolean)
                mNullable = value
            End Set
        End Property

        Public Overrides Property ParameterName As String
            Get
                Return mName
            End Get
            Set(ByVal value As String)
                mName = If(value, "")
            End Set
        End Property

        Public Overrides Property Size As Integer
            Get
                Return mSize
            End Get
            Set(ByVal value As Integer)
                mSize = value
            End Set
        End Property

        Public Overrides Property SourceColumn As String
            Get
                Return mSourceColumn
            End Get
            Set(ByVal value As String)
                mSourceColumn = If(value, "")
            End Set
        End Property

        Public Overrides Property SourceColumnNullMapping As Boolean
            Get
                Return mSourceColumnNullMapping
            End Get
            Set(ByVal value As Boolean)
                mSourceColumnNullMapping = value
            End Set
        End Property

        Public Overrides Property SourceVersion As DataRowVersion
            Get
                Return mSourceVersion
            End Get
            Set(ByVal value As DataRowVersion)
                mSourceVersion = value
            End Set
        End Property

        Public Overrides Property Value As Object
            Get
                Return mValue
            End Get
            Set(ByVal value As Object)
                mValue = value
                If Not mTypeSet AndAlso value IsNot Nothing AndAlso Not TypeOf value Is DBNull Then
                    mOleDbType = InferType(value)
                End If
            End Set
        End Property

        Private Shared Function InferType(ByVal value As Object) As OleDbType
            Select Case Type.GetTypeCode(value.GetType())
                Case TypeCode.Boolean : Return OleDbType.Boolean
                Case TypeCode.Byte : Return OleDbType.UnsignedTinyInt
                Case TypeCode.SByte : Return OleDbType.TinyInt
                Case TypeCode.Int16 : Return OleDbType.SmallInt
                Case TypeCode.Int32 : Return OleDbType.Integer
                Case TypeCode.Int64 : Return OleDbType.BigInt
                Case TypeCode.Single : Return OleDbType.Single
                Case TypeCode.Double : Return OleDbType.Double
                Case TypeCode.Decimal : Return OleDbType.Decimal
                Case TypeCode.DateTime : Return OleDbType.DBTimeStamp
                ' Guid, unsigned integer and TimeSpan values fall to VarWChar here. The real
                ' OleDbParameter infers Guid, the unsigned OleDbTypes and DBTime for them.
                Case Else
                    If TypeOf value Is Byte() Then Return OleDbType.VarBinary
                    Return OleDbType.VarWChar
            End Select
        End Function

        ''' <summary>
        ''' IsNullable, SourceVersion and SourceColumnNullMapping are not copied, so the clone has
        ''' their defaults. The real Clone copies them as well.
        ''' </summary>
        Public Function Clone() As Object Implements ICloneable.Clone
            Dim p As New OleDbParameter(mName, mValue)
            p.mOleDbType = mOleDbType : p.mTypeSet = mTypeSet : p.mDirection = mDirection
            p.mSize = mSize : p.mSourceColumn = mSourceColumn
            Return p
        End Function

        Public Overrides Function ToString() As String
            Return mName
        End Function

    End Class

    Public NotInheritable Class OleDbParameterCollection
        Inherits DbParameterCollection

        Private ReadOnly mItems As New List(Of OleDbParameter)

        Friend Sub New()
        End Sub

        Public Overloads Function Add(ByVal value As OleDbParameter) As OleDbParameter
            mItems.Add(value)
            Return value
        End Function

        Public Overloads Overrides Function Add(ByVal value As Object) As Integer
            mItems.Add(DirectCast(value, OleDbParameter))
            Return mItems.Count - 1
        End Function

        Public Overloads Function Add(ByVal parameterName As String, ByVal value As Object) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, value))
        End Function

        Public Overloads Function Add(ByVal parameterName As String, ByVal oleDbType As OleDbType) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, oleDbType))
        End Function

        Public Overloads Function Add(ByVal parameterName As String, ByVal oleDbType As OleDbType, ByVal size As Integer) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, oleDbType, size))
        End Function

        Public Overloads Function Add(ByVal parameterName As String, ByVal oleDbType As OleDbType, ByVal size As Integer, ByVal sourceColumn As String) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, oleDbType, size, sourceColumn))
        End Function

        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, value))
        End Function

        Public Overrides Sub AddRange(ByVal values As Array)
            For Each v As Object In values
                Add(v)
            Next
        End Sub

        Public Overrides Sub Clear()
            mItems.Clear()
        End Sub

        Public Overrides Function Contains(ByVal value As Object) As Boolean
            Return mItems.Contains(TryCast(value, OleDbParameter))
        End Function

        Public Overrides Function Contains(ByVal value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Sub CopyTo(ByVal array As Array, ByVal index As Integer)
            DirectCast(mItems, ICollection).CopyTo(array, index)
        End Sub

        Public Overrides ReadOnly Property Count As Integer
            Get
                Return mItems.Count
            End Get
        End Property

        Public Overrides Function GetEnumerator() As IEnumerator
            Return mItems.GetEnumerator()
        End Function

        Protected Overrides Function GetParameter(ByVal index As Integer) As DbParameter
            Return mItems(index)
        End Function

        Protected Overrides Function GetParameter(ByVal parameterName As String) As DbParameter
            Dim i As Integer = IndexOf(parameterName)
            If i < 0 Then Throw New IndexOutOfRangeException("An OleDbParameter with ParameterName '" & parameterName & "' is not contained by this OleDbParameterCollection.")
            Return mItems(i)
        End Function

        Public Overrides Function IndexOf(ByVal value As Object) As Integer
            Return mItems.IndexOf(TryCast(value, OleDbParameter))
        End Function

        Public Overrides Function IndexOf(ByVal parameterName As String) As Integer
            For i As Integer = 0 To mItems.Count - 1
                If String.Equals(mItems(i).ParameterName, parameterName, StringComparison.OrdinalIgnoreCase) Then Return i
            Next
            Return -1
        End Function

        Public Overrides Sub Insert(ByVal index As Integer, ByVal value As Object)
            mItems.Insert(index, DirectCast(value, OleDbParameter))
        End Sub

        Public Overrides ReadOnly Property IsFixedSize As Boolean
            Get
                Return False
            End Get
        End Property

        Public Overrides ReadOnly Property IsReadOnly As Boolean
            Get
                Return False
            End Get
        End Property

        Public Overrides ReadOnly Property IsSynchronized As Boolean
            Get
                Return False
            End Get
        End Property

        Public Overrides Sub Remove(ByVal value As Object)
            ' A parameter not in the list is silently ignored here. The real collection throws
            ' ArgumentException.
            mItems.Remove(DirectCast(value, OleDbParameter))
        End Sub

        Public Overrides Sub RemoveAt(ByVal index As Integer)
            mItems.RemoveAt(index)
        End Sub

        Public Overrides Sub RemoveAt(ByVal parameterName As String)
            ' An unknown name gives index -1, so List.RemoveAt throws ArgumentOutOfRangeException.
            ' The real collection throws IndexOutOfRangeException naming the parameter.
            mItems.RemoveAt(IndexOf(parameterName))
        End Sub

        Protected Overrides Sub SetParameter(ByVal index As Integer, ByVal value As DbParameter)
            mItems(index) = DirectCast(value, OleDbParameter)
        End Sub

        Protected Overrides Sub SetParameter(ByVal parameterName As String, ByVal value As DbParameter)
            ' As with RemoveAt, an unknown name ends in ArgumentOutOfRangeException rather than
            ' the real collection's IndexOutOfRangeException.
            mItems(IndexOf(parameterName)) = DirectCast(value, OleDbParameter)
        End Sub

        Public Overrides ReadOnly Property SyncRoot As Object
            Get
                Return DirectCast(mItems, ICollection).SyncRoot
            End Get
        End Property

        Default Public Shadows Property Item(ByVal index As Integer) As OleDbParameter
            Get
                Return mItems(index)
            End Get
            Set(ByVal value As OleDbParameter)
                mItems(index) = value
            End Set
        End Property

        Default Public Shadows Property Item(ByVal parameterName As String) As OleDbParameter
            Get
                Return DirectCast(GetParameter(parameterName), OleDbParameter)
            End Get
            Set(ByVal value As OleDbParameter)
                SetParameter(parameterName, value)
            End Set
        End Property

        Friend Function ToList() As List(Of OleDbParameter)
            Return mItems
        End Function

    End Class

End Namespace
