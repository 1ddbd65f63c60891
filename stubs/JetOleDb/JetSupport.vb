' Part of the System.Data.OleDb stand-in (Jet OLE DB provider over SQLite): paths, value conversion between Jet
' types and SQLite storage, error messages, schema rowsets and opening the SQLite file.
Option Strict Off
Option Explicit On

Imports System.Collections.Generic
Imports System.Data
Imports System.Globalization
Imports System.IO
Imports System.Linq
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend Enum JetKind
        Raw
        Text
        Int32
        Int16
        [Byte]
        [Double]
        [Single]
        [Decimal]
        [Date]
        [Boolean]
        Binary
    End Enum

    Friend NotInheritable Class JetPaths
        Private Sub New()
        End Sub

        ''' <summary>The last "Data Source=" of a connection string, without quotes.</summary>
        Friend Shared Function DataSourceOf(ByVal cs As String) As String
            Dim result As String = ""
            For Each part As String In cs.Split(";"c)
                Dim eq As Integer = part.IndexOf("="c)
                If eq <= 0 Then Continue For
                Dim key As String = part.Substring(0, eq).Trim()
                If String.Equals(key, "Data Source", StringComparison.OrdinalIgnoreCase) Then
                    result = part.Substring(eq + 1).Trim().Trim(""""c, "'"c)
                End If
            Next
            Return result
        End Function

        ''' <summary>A Windows-style path as this machine names it: '\' becomes '/', a drive letter goes, and each
        ''' part takes the case that stands on disk.</summary>
        Friend Shared Function LocalPath(ByVal p As String) As String
            If Path.DirectorySeparatorChar = "\"c Then Return p
            Dim s As String = p.Replace("\"c, "/"c)
            If s.Length >= 2 AndAlso s(1) = ":"c AndAlso Char.IsLetter(s(0)) Then s = s.Substring(2)
            Do While s.Contains("//")
                s = s.Replace("//", "/")
            Loop
            Return ResolveCase(s)
        End Function

        Private Shared Function ResolveCase(ByVal s As String) As String
            Dim parts() As String = s.Split("/"c)
            Dim cur As String = If(s.StartsWith("/"), "/", Directory.GetCurrentDirectory())
            For i As Integer = 0 To parts.Length - 1
                Dim name As String = parts(i)
                If name = "" Then Continue For
                Dim found As String = Nothing
                Try
                    If Directory.Exists(cur) Then
                        For Each e As String In Directory.GetFileSystemEntries(cur)
                            Dim en As String = Path.GetFileName(e)
                            If en = name Then found = en : Exit For
                            If found Is Nothing AndAlso String.Equals(en, name, StringComparison.OrdinalIgnoreCase) Then found = en
                        Next
                    End If
                Catch
                End Try
                cur = Path.Combine(cur, If(found, name))
            Next
            If Not s.StartsWith("/") Then Return s
            Return cur
        End Function
    End Class

    Friend NotInheritable Class JetValues
        Private Sub New()
        End Sub

        Friend Shared ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture

        Friend Shared Function KindOfDeclared(ByVal decl As String) As JetKind
            If String.IsNullOrEmpty(decl) Then Return JetKind.Raw
            Dim t As String = decl.Trim().ToUpperInvariant()
            Dim p As Integer = t.IndexOf("("c)
            If p >= 0 Then t = t.Substring(0, p).Trim()
            Dim sp As Integer = t.IndexOf(" "c)
            Dim first As String = If(sp > 0, t.Substring(0, sp), t)
            Select Case first
                Case "TEXT", "CHAR", "VARCHAR", "NCHAR", "NVARCHAR", "LONGTEXT", "MEMO", "NOTE", "LONGCHAR", "STRING",
                     "NTEXT", "CHARACTER", "ALPHANUMERIC", "CLOB", "GUID", "UNIQUEIDENTIFIER"
                    Return JetKind.Text
                Case "LONG", "INTEGER", "INT", "INTEGER4", "COUNTER", "AUTOINCREMENT", "IDENTITY"
                    Return JetKind.Int32
                Case "SHORT", "SMALLINT", "INTEGER2"
                    Return JetKind.Int16
                Case "BYTE", "TINYINT", "INTEGER1"
                    Return JetKind.Byte
                Case "CURRENCY", "MONEY", "DECIMAL", "NUMERIC", "DEC"
                    Return JetKind.Decimal
                Case "DOUBLE", "FLOAT", "NUMBER", "FLOAT8", "IEEEDOUBLE"
                    Return JetKind.Double
                Case "SINGLE", "REAL", "FLOAT4", "IEEESINGLE"
                    Return JetKind.Single
                Case "DATE", "DATETIME", "TIME", "TIMESTAMP", "SMALLDATE"
                    Return JetKind.Date
                Case "YESNO", "BIT", "BOOLEAN", "LOGICAL", "LOGICAL1", "BOOL"
                    Return JetKind.Boolean
                Case "BINARY", "VARBINARY", "LONGBINARY", "OLEOBJECT", "IMAGE", "GENERAL", "BLOB"
                    Return JetKind.Binary
            End Select
            If t.Contains("INT") Then Return JetKind.Int32
            If t.Contains("CHAR") OrElse t.Contains("TEXT") OrElse t.Contains("CLOB") Then Return JetKind.Text
            If t.Contains("REAL") OrElse t.Contains("FLOA") OrElse t.Contains("DOUB") Then Return JetKind.Double
            Return JetKind.Raw
        End Function

        Friend Shared Function TypeOfKind(ByVal k As JetKind) As Type
            Select Case k
                Case JetKind.Text : Return GetType(String)
                Case JetKind.Int32 : Return GetType(Integer)
                Case JetKind.Int16 : Return GetType(Short)
                Case JetKind.Byte : Return GetType(Byte)
                Case JetKind.Double : Return GetType(Double)
                Case JetKind.Single : Return GetType(Single)
                Case JetKind.Decimal : Return GetType(Decimal)
                Case JetKind.Date : Return GetType(DateTime)
                Case JetKind.Boolean : Return GetType(Boolean)
                Case JetKind.Binary : Return GetType(Byte())
            End Select
            Return Nothing
        End Function

        Friend Shared Function OleDbTypeOf(ByVal t As Type) As OleDbType
            If t Is GetType(String) Then Return OleDbType.WChar
            If t Is GetType(Integer) Then Return OleDbType.Integer
            If t Is GetType(Short) Then Return OleDbType.SmallInt
            If t Is GetType(Byte) Then Return OleDbType.UnsignedTinyInt
            If t Is GetType(Double) Then Return OleDbType.Double
            If t Is GetType(Single) Then Return OleDbType.Single
            If t Is GetType(Decimal) Then Return OleDbType.Currency
            If t Is GetType(DateTime) Then Return OleDbType.Date
            If t Is GetType(Boolean) Then Return OleDbType.Boolean
            If t Is GetType(Byte()) Then Return OleDbType.Binary
            If t Is GetType(Long) Then Return OleDbType.BigInt
            Return OleDbType.Variant
        End Function

        Friend Shared Function OleDbTypeNameOf(ByVal t As Type) As String
            Select Case OleDbTypeOf(t)
                Case OleDbType.WChar : Return "DBTYPE_WVARCHAR"
                Case OleDbType.Integer : Return "DBTYPE_I4"
                Case OleDbType.SmallInt : Return "DBTYPE_I2"
                Case OleDbType.UnsignedTinyInt : Return "DBTYPE_UI1"
                Case OleDbType.Double : Return "DBTYPE_R8"
                Case OleDbType.Single : Return "DBTYPE_R4"
                Case OleDbType.Currency : Return "DBTYPE_CY"
                Case OleDbType.Date : Return "DBTYPE_DATE"
                Case OleDbType.Boolean : Return "DBTYPE_BOOL"
                Case OleDbType.Binary : Return "DBTYPE_BINARY"
                Case OleDbType.BigInt : Return "DBTYPE_I8"
            End Select
            Return "DBTYPE_VARIANT"
        End Function

        ''' <summary>How a date is stored: yyyy/MM/dd, with HH:mm:ss when it has a time of day.</summary>
        Friend Shared Function DateText(ByVal d As DateTime) As String
            If d.TimeOfDay = TimeSpan.Zero Then Return d.ToString("yyyy\/MM\/dd", Inv)
            Return d.ToString("yyyy\/MM\/dd HH\:mm\:ss", Inv)
        End Function

        Private Shared ReadOnly DateFormats() As String = {
            "yyyy/MM/dd HH:mm:ss", "yyyy/MM/dd", "yyyy/M/d H:mm:ss", "yyyy/M/d H:mm", "yyyy/M/d", "yyyy-MM-dd HH:mm:ss",
            "yyyy-MM-dd", "yyyy-M-d H:mm:ss", "yyyy-M-d", "yyyy-MM-ddTHH:mm:ss", "yyyy-MM-dd HH:mm:ss.FFFFFFF",
            "yyyy/MM/dd HH:mm:ss.FFFFFFF", "M/d/yyyy H:mm:ss", "M/d/yyyy h:mm:ss tt", "M/d/yyyy", "H:mm:ss", "H:mm", "yyyyMMdd"}

        Friend Shared Function TryParseDate(ByVal s As String, ByRef d As DateTime) As Boolean
            If s Is Nothing Then Return False
            s = s.Trim()
            If s = "" Then Return False
            If DateTime.TryParseExact(s, DateFormats, Inv, DateTimeStyles.AllowWhiteSpaces Or DateTimeStyles.NoCurrentDateDefault, d) Then
                If d.Year = 1 Then d = New DateTime(1899, 12, 30) + d.TimeOfDay
                Return True
            End If
            If DateTime.TryParse(s, CultureInfo.CurrentCulture, DateTimeStyles.AllowWhiteSpaces, d) Then Return True
            Return DateTime.TryParse(s, Inv, DateTimeStyles.AllowWhiteSpaces, d)
        End Function

        ''' <summary>A number as Jet writes it in text: 3 not 3.0.</summary>
        Friend Shared Function NumText(ByVal v As Object) As String
            If TypeOf v Is Double Then Return DirectCast(v, Double).ToString("R", Inv)
            If TypeOf v Is Single Then Return DirectCast(v, Single).ToString("R", Inv)
            If TypeOf v Is Decimal Then Return DirectCast(v, Decimal).ToString(Inv)
            Return Convert.ToString(v, Inv)
        End Function

        ''' <summary>Text of a SQLite value, as Jet's string functions see it.</summary>
        Friend Shared Function TextOf(ByVal v As Object) As String
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return Nothing
            If TypeOf v Is String Then Return DirectCast(v, String)
            If TypeOf v Is Byte() Then Return Text.Encoding.UTF8.GetString(DirectCast(v, Byte()))
            If TypeOf v Is DateTime Then Return DateText(DirectCast(v, DateTime))
            Return NumText(v)
        End Function

        ''' <summary>A parameter value as SQLite stores it.</summary>
        Friend Shared Function ToSqlite(ByVal v As Object) As Object
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
            If TypeOf v Is String OrElse TypeOf v Is Byte() Then Return v
            If TypeOf v Is DateTime Then Return DateText(DirectCast(v, DateTime))
            If TypeOf v Is Boolean Then Return If(DirectCast(v, Boolean), -1L, 0L)
            If TypeOf v Is Decimal Then Return CDbl(DirectCast(v, Decimal))
            If TypeOf v Is Single Then Return Double.Parse(DirectCast(v, Single).ToString("R", Inv), Inv)
            If TypeOf v Is Double Then Return v
            If TypeOf v Is [Enum] Then Return Convert.ToInt64(v)
            Select Case Type.GetTypeCode(v.GetType())
                Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32, TypeCode.Int64
                    Return Convert.ToInt64(v)
                Case TypeCode.UInt64
                    Return Convert.ToDouble(v)
                Case TypeCode.Char
                    Return v.ToString()
            End Select
            Return v.ToString()
        End Function

        ''' <summary>Reads column i of the current row as the Jet type of the column.</summary>
        Friend Shared Function ReadValue(ByVal r As SqliteDataReader, ByVal i As Integer, ByVal k As JetKind) As Object
            If r.IsDBNull(i) Then Return DBNull.Value
            Select Case k
                Case JetKind.Date
                    Dim s As String = Nothing
                    Try
                        s = r.GetString(i)
                    Catch ex As InvalidCastException
                        Dim n As Double = r.GetDouble(i)
                        If n >= 10000101 AndAlso n <= 99991231 AndAlso n = Math.Floor(n) Then
                            s = n.ToString("0", Inv)
                        Else
                            Return DateTime.FromOADate(n)
                        End If
                    End Try
                    Dim d As DateTime
                    If TryParseDate(s, d) Then Return d
                    Return DBNull.Value
                Case JetKind.Text
                    Dim v As Object = RawValue(r, i)
                    If TypeOf v Is String Then Return v
                    Return TextOf(v)
            End Select
            Dim o As Object = RawValue(r, i)
            If TypeOf o Is DBNull Then Return o
            Try
                Select Case k
                    Case JetKind.Int32
                        If TypeOf o Is String Then
                            Dim s As String = DirectCast(o, String).Trim()
                            If s = "" Then Return DBNull.Value
                            Return CInt(Double.Parse(s, Inv))
                        End If
                        Return CInt(o)
                    Case JetKind.Int16 : Return CShort(o)
                    Case JetKind.Byte : Return CByte(o)
                    Case JetKind.Double : Return Convert.ToDouble(o, Inv)
                    Case JetKind.Single : Return Convert.ToSingle(o, Inv)
                    Case JetKind.Decimal : Return Convert.ToDecimal(o, Inv)
                    Case JetKind.Boolean
                        If TypeOf o Is Boolean Then Return o
                        If TypeOf o Is String Then
                            Dim b As Boolean
                            If Boolean.TryParse(DirectCast(o, String), b) Then Return b
                            Dim dv As Double
                            If Double.TryParse(DirectCast(o, String), NumberStyles.Any, Inv, dv) Then Return dv <> 0
                            Return False
                        End If
                        Return Convert.ToDouble(o, Inv) <> 0
                    Case JetKind.Binary
                        If TypeOf o Is String Then Return Text.Encoding.UTF8.GetBytes(DirectCast(o, String))
                        Return o
                    Case JetKind.Raw
                        If TypeOf o Is Long Then
                            Dim l As Long = DirectCast(o, Long)
                            If l >= Integer.MinValue AndAlso l <= Integer.MaxValue Then Return CInt(l)
                        End If
                        Return o
                End Select
            Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is OverflowException OrElse TypeOf ex Is InvalidCastException
                Return o
            End Try
            Return o
        End Function

        ''' <summary>The stored value without Mono's own conversion by declared type (which fails on Jet date text).</summary>
        Private Shared Function RawValue(ByVal r As SqliteDataReader, ByVal i As Integer) As Object
            Try
                Return r.GetValue(i)
            Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException OrElse TypeOf ex Is OverflowException
                Try
                    Return r.GetString(i)
                Catch
                    Return r.GetDouble(i)
                End Try
            End Try
        End Function
    End Class

    Friend NotInheritable Class JetErrors
        Private Sub New()
        End Sub

        Friend Shared Trace As Boolean = Environment.GetEnvironmentVariable("JETOLEDB_TRACE") = "1"

        ''' <summary>A SQLite error as the Jet provider words it (the SQLite text follows on a second line).</summary>
        Friend Shared Function Wrap(ByVal ex As SqliteException, ByVal jetSql As String) As OleDbException
            Dim m As String = ex.Message
            Dim jet As String
            Dim tail As String = AfterColon(m)
            If m.Contains("UNIQUE constraint failed") OrElse m.Contains("is not unique") OrElse m.Contains("are not unique") Then
                jet = "The changes you requested to the table were not successful because they would create duplicate values in the index, primary key, or relationship."
            ElseIf m.Contains("no such table") Then
                jet = "The Microsoft Jet database engine cannot find the input table or query '" & tail & "'.  Make sure it exists and that its name is spelled correctly."
            ElseIf m.Contains("already exists") Then
                jet = "Table '" & tail & "' already exists."
            ElseIf m.Contains("duplicate column name") Then
                jet = "Field '" & tail & "' already exists in table."
            ElseIf m.Contains("no such column") Then
                jet = "No value given for one or more required parameters."
            ElseIf m.Contains("syntax error") OrElse m.Contains("incomplete input") Then
                jet = "Syntax error in SQL statement."
            ElseIf m.Contains("database is locked") OrElse m.Contains("busy") Then
                jet = "Could not update; currently locked."
            ElseIf m.Contains("no such index") Then
                jet = "Cannot find index '" & tail & "'."
            Else
                ' Any SQLite message not matched above gets this one generic text, where the Jet
                ' engine words each fault on its own.
                jet = "Unspecified error"
            End If
            If Trace Then Console.Error.WriteLine("[JetOleDb] error " & m & " in: " & jetSql)
            ' The Jet-worded message is followed by a second line carrying the SQLite text, which
            ' the Jet provider never adds, so code that compares the whole Message with Jet's
            ' wording will not match, while a check on how it starts still does.
            Return New OleDbException(jet & vbCrLf & "(SQLite: " & m.Replace(vbCr, " ").Replace(vbLf, " ") & ")", ex)
        End Function

        Private Shared Function AfterColon(ByVal m As String) As String
            Dim line As String = m.Replace(vbCr, vbLf).Split(New Char() {ChrW(10)}, StringSplitOptions.RemoveEmptyEntries).Last()
            Dim p As Integer = line.LastIndexOf(":"c)
            If p >= 0 Then line = line.Substring(p + 1)
            line = line.Trim()
            If line.StartsWith("main.") Then line = line.Substring(5)
            Return line
        End Function
    End Class

    ''' <summary>Opening and closing the SQLite file, and making a database from a schema file.</summary>
    Public NotInheritable Class JetData
        Private Sub New()
        End Sub

        Friend Shared Function OpenSqlite(ByVal path As String) As SqliteConnection
            Dim header(15) As Byte
            ' A path that does not exist makes FileInfo.Length throw FileNotFoundException here,
            ' not the OleDbException the Jet provider raises for a missing file.
            Dim len As Long = New FileInfo(path).Length
            ' A zero-length file skips the header check and SQLite then takes it as a new, empty
            ' database, whereas the Jet provider refuses an empty file as an unrecognized format;
            ' MakeDatabase relies on this by writing an empty file before it opens a connection.
            If len > 0 Then
                Using fs As New FileStream(path, FileMode.Open, FileAccess.Read, FileShare.ReadWrite Or FileShare.Delete)
                    fs.Read(header, 0, 16)
                End Using
                ' Only a SQLite header is accepted, so a genuine Jet .mdb file is rejected with
                ' this message, while the Jet provider would open it.
                If Text.Encoding.ASCII.GetString(header, 0, 15) <> "SQLite format 3" Then
                    Throw New OleDbException("Unrecognized database format '" & path & "'.")
                End If
            End If
            ' The plain rollback journal (Mono.Data.Sqlite's default, which it sets on every open): the file stays whole on
            ' its own, so the programs can copy it, and any other SQLite connection to it (sqlite3, tests) gets along.
            ' A writer waits for readers of other connections up to the busy timeout.
            Dim cn As New SqliteConnection("Data Source=" & path & ";Version=3;Journal Mode=Delete;Default Timeout=15")
            Try
                cn.Open()
            Catch ex As SqliteException
                cn.Dispose()
                ' Every SQLite failure on open is reported as the file being in use, whatever
                ' SQLite's reason was, where the Jet provider gives a separate message for each
                ' cause.
                Throw New OleDbException("Could not use '" & path & "'; file already in use." & vbCrLf & "(SQLite: " & ex.Message & ")", ex)
            End Try
            Return cn
        End Function

        Friend Shared Sub CloseSqlite(ByVal cn As SqliteConnection)
            Try
                cn.Close()
            Catch
            End Try
            cn.Dispose()
        End Sub

        ''' <summary>Makes (or adds to) the .mdb at mdbPath from a schema file of ';'-ended Jet DDL statements
        ''' (data-schema/*.sql), running each through this provider. Lines starting with -- are comments.</summary>
        Public Shared Sub MakeDatabase(ByVal schemaFile As String, ByVal mdbPath As String)
            Dim local As String = JetPaths.LocalPath(mdbPath)
            If Not File.Exists(local) Then File.WriteAllBytes(local, New Byte() {})
            Dim sb As New Text.StringBuilder()
            For Each line As String In File.ReadAllLines(JetPaths.LocalPath(schemaFile))
                If line.TrimStart().StartsWith("--") Then Continue For
                sb.AppendLine(line)
            Next
            Using cn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & mdbPath & ";")
                cn.Open()
                For Each st As String In JetSql.SplitStatements(sb.ToString())
                    Using cmd As New OleDbCommand(st, cn)
                        cmd.ExecuteNonQuery()
                    End Using
                Next
            End Using
        End Sub
    End Class

    Friend NotInheritable Class JetSchema
        Private Sub New()
        End Sub

        Private Shared Function Restriction(ByVal r As Object(), ByVal i As Integer) As String
            If r Is Nothing OrElse r.Length <= i OrElse r(i) Is Nothing OrElse TypeOf r(i) Is DBNull Then Return Nothing
            Return r(i).ToString()
        End Function

        Private Shared Function Query(ByVal cn As SqliteConnection, ByVal sql As String) As List(Of Object())
            Dim rows As New List(Of Object())
            Using c As New SqliteCommand(sql, cn)
                Using rd As SqliteDataReader = c.ExecuteReader()
                    While rd.Read()
                        Dim a(rd.FieldCount - 1) As Object
                        For i As Integer = 0 To rd.FieldCount - 1
                            a(i) = If(rd.IsDBNull(i), Nothing, rd.GetValue(i))
                        Next
                        rows.Add(a)
                    End While
                End Using
            End Using
            Return rows
        End Function

        Private Shared Function Quote(ByVal s As String) As String
            Return "'" & s.Replace("'", "''") & "'"
        End Function

        Friend Shared Function GetSchemaTable(ByVal conn As OleDbConnection, ByVal schema As Guid, ByVal restrictions As Object()) As DataTable
            Dim cn As SqliteConnection = conn.Sqlite
            Dim t As New DataTable()
            Dim objects As List(Of Object()) = Query(cn, "SELECT type, name, sql FROM sqlite_master WHERE type IN ('table','view') AND name NOT LIKE 'sqlite\_%' ESCAPE '\' ORDER BY type, name")
            If schema = OleDbSchemaGuid.Tables Then
                t.TableName = "Tables"
                For Each c As String In New String() {"TABLE_CATALOG", "TABLE_SCHEMA", "TABLE_NAME", "TABLE_TYPE"}
                    t.Columns.Add(c, GetType(String))
                Next
                t.Columns.Add("TABLE_GUID", GetType(Guid))
                t.Columns.Add("DESCRIPTION", GetType(String))
                t.Columns.Add("TABLE_PROPID", GetType(Long))
                t.Columns.Add("DATE_CREATED", GetType(DateTime))
                t.Columns.Add("DATE_MODIFIED", GetType(DateTime))
                Dim wantName As String = Restriction(restrictions, 2)
                Dim wantType As String = Restriction(restrictions, 3)
                For Each o As Object() In objects
                    Dim typ As String = If(CStr(o(0)) = "view", "VIEW", "TABLE")
                    If wantName IsNot Nothing AndAlso Not String.Equals(wantName, CStr(o(1)), StringComparison.OrdinalIgnoreCase) Then Continue For
                    If wantType IsNot Nothing AndAlso Not String.Equals(wantType, typ, StringComparison.OrdinalIgnoreCase) Then Continue For
                    ' TABLE_GUID, DESCRIPTION, TABLE_PROPID, DATE_CREATED and DATE_MODIFIED are
                    ' null on every row, where Jet fills the two dates; TABLE_TYPE is only TABLE
                    ' or VIEW, since sqlite_ objects are filtered out and there are no Jet system
                    ' tables to list as SYSTEM TABLE or ACCESS TABLE.
                    t.Rows.Add(DBNull.Value, DBNull.Value, CStr(o(1)), typ, DBNull.Value, DBNull.Value, DBNull.Value, DBNull.Value, DBNull.Value)
                Next
            ElseIf schema = OleDbSchemaGuid.Views Then
                t.TableName = "Views"
                For Each c As String In New String() {"TABLE_CATALOG", "TABLE_SCHEMA", "TABLE_NAME", "VIEW_DEFINITION"}
                    t.Columns.Add(c, GetType(String))
                Next
                t.Columns.Add("CHECK_OPTION", GetType(Boolean))
                t.Columns.Add("IS_UPDATABLE", GetType(Boolean))
                t.Columns.Add("DESCRIPTION", GetType(String))
                t.Columns.Add("DATE_CREATED", GetType(DateTime))
                t.Columns.Add("DATE_MODIFIED", GetType(DateTime))
                Dim wantName As String = Restriction(restrictions, 2)
                For Each o As Object() In objects
                    If CStr(o(0)) <> "view" Then Continue For
                    If wantName IsNot Nothing AndAlso Not String.Equals(wantName, CStr(o(1)), StringComparison.OrdinalIgnoreCase) Then Continue For
                    Dim def As String = If(o(2), "").ToString()
                    Dim asPos As Integer = def.IndexOf(" AS ", StringComparison.OrdinalIgnoreCase)
                    If asPos >= 0 Then def = def.Substring(asPos + 4).Trim()
                    t.Rows.Add(DBNull.Value, DBNull.Value, CStr(o(1)), def, False, False, DBNull.Value, DBNull.Value, DBNull.Value)
                Next
            ElseIf schema = OleDbSchemaGuid.Columns Then
                t.TableName = "Columns"
                For Each c As String In New String() {"TABLE_CATALOG", "TABLE_SCHEMA", "TABLE_NAME", "COLUMN_NAME"}
                    t.Columns.Add(c, GetType(String))
                Next
                t.Columns.Add("ORDINAL_POSITION", GetType(Long))
                t.Columns.Add("COLUMN_HASDEFAULT", GetType(Boolean))
                t.Columns.Add("COLUMN_DEFAULT", GetType(String))
                t.Columns.Add("IS_NULLABLE", GetType(Boolean))
                t.Columns.Add("DATA_TYPE", GetType(Integer))
                t.Columns.Add("CHARACTER_MAXIMUM_LENGTH", GetType(Long))
                Dim wantTable As String = Restriction(restrictions, 2)
                Dim wantCol As String = Restriction(restrictions, 3)
                For Each o As Object() In objects
                    If wantTable IsNot Nothing AndAlso Not String.Equals(wantTable, CStr(o(1)), StringComparison.OrdinalIgnoreCase) Then Continue For
                    For Each c As Object() In Query(cn, "PRAGMA table_info(" & Quote(CStr(o(1))) & ")")
                        If wantCol IsNot Nothing AndAlso Not String.Equals(wantCol, CStr(c(1)), StringComparison.OrdinalIgnoreCase) Then Continue For
                        Dim decl As String = If(c(2), "").ToString()
                        Dim k As JetKind = KindOf(decl)
                        Dim size As Object = DBNull.Value
                        If k = JetKind.Text Then size = SizeOf(decl)
                        ' The rowset has only these ten columns, where the OLE DB Columns rowset
                        ' also carries COLUMN_GUID, COLUMN_FLAGS, NUMERIC_PRECISION, NUMERIC_SCALE
                        ' and others, so reading one of those by name from a row throws
                        ' ArgumentException here; DECIMAL and NUMERIC columns report the Currency
                        ' code, where Jet reports its numeric type for them.
                        t.Rows.Add(DBNull.Value, DBNull.Value, CStr(o(1)), CStr(c(1)), CLng(c(0)) + 1, c(4) IsNot Nothing, If(c(4), DBNull.Value),
                                   CLng(c(3)) = 0, CInt(JetValues.OleDbTypeOf(If(JetValues.TypeOfKind(k), GetType(Object)))), size)
                    Next
                Next
            ElseIf schema = OleDbSchemaGuid.Indexes OrElse schema = OleDbSchemaGuid.Primary_Keys Then
                t.TableName = If(schema = OleDbSchemaGuid.Indexes, "Indexes", "Primary_Keys")
                For Each c As String In New String() {"TABLE_CATALOG", "TABLE_SCHEMA", "TABLE_NAME", "INDEX_NAME"}
                    t.Columns.Add(c, GetType(String))
                Next
                t.Columns.Add("PRIMARY_KEY", GetType(Boolean))
                t.Columns.Add("UNIQUE", GetType(Boolean))
                t.Columns.Add("ORDINAL_POSITION", GetType(Long))
                t.Columns.Add("COLUMN_NAME", GetType(String))
                Dim wantTable As String = Restriction(restrictions, If(schema = OleDbSchemaGuid.Indexes, 4, 2))
                Dim wantIndex As String = If(schema = OleDbSchemaGuid.Indexes, Restriction(restrictions, 2), Nothing)
                For Each o As Object() In objects
                    If CStr(o(0)) <> "table" Then Continue For
                    If wantTable IsNot Nothing AndAlso Not String.Equals(wantTable, CStr(o(1)), StringComparison.OrdinalIgnoreCase) Then Continue For
                    For Each ix As Object() In Query(cn, "PRAGMA index_list(" & Quote(CStr(o(1))) & ")")
                        Dim ixName As String = CStr(ix(1))
                        Dim shortName As String = JetSql.IndexShortName(CStr(o(1)), ixName)
                        Dim isPk As Boolean = String.Equals(shortName, "PrimaryKey", StringComparison.OrdinalIgnoreCase) OrElse (ix.Length > 3 AndAlso CStr(ix(3)) = "pk")
                        If schema = OleDbSchemaGuid.Primary_Keys AndAlso Not isPk Then Continue For
                        If wantIndex IsNot Nothing AndAlso Not String.Equals(wantIndex, shortName, StringComparison.OrdinalIgnoreCase) Then Continue For
                        For Each ic As Object() In Query(cn, "PRAGMA index_info(" & Quote(ixName) & ")")
                            ' The Indexes rowset here has only these columns, without TYPE,
                            ' CLUSTERED, NULLS, COLLATION, CARDINALITY and the others the OLE DB
                            ' Indexes rowset defines.
                            t.Rows.Add(DBNull.Value, DBNull.Value, CStr(o(1)), shortName, isPk, CLng(ix(2)) <> 0, CLng(ic(0)) + 1, If(ic(2), DBNull.Value))
                        Next
                    Next
                Next
                ' The Primary_Keys rowset here keeps INDEX_NAME, PRIMARY_KEY and ORDINAL_POSITION,
                ' whereas the OLE DB rowset names the key in PK_NAME and the position in ORDINAL,
                ' so code reading those two columns by name fails against this table.
                If schema = OleDbSchemaGuid.Primary_Keys Then t.Columns.Remove("UNIQUE")
            End If
            ' Any other schema GUID, such as Foreign_Keys or Procedures, gives an empty, unnamed
            ' table with no columns, where the Jet provider returns filled rowsets for them.
            Return t
        End Function

        Private Shared Function KindOf(ByVal decl As String) As JetKind
            Return JetValues.KindOfDeclared(decl)
        End Function

        Private Shared Function SizeOf(ByVal decl As String) As Object
            Dim p As Integer = decl.IndexOf("("c)
            If p < 0 Then Return If(decl.ToUpperInvariant().StartsWith("LONGTEXT") OrElse decl.ToUpperInvariant().StartsWith("MEMO"), CLng(536870910), CLng(255))
            Dim q As Integer = decl.IndexOf(")"c, p)
            Dim n As Long
            If q > p AndAlso Long.TryParse(decl.Substring(p + 1, q - p - 1).Split(","c)(0).Trim(), n) Then Return n
            Return CLng(255)
        End Function
    End Class

End Namespace
