' Part of the System.Data.OleDb stand-in (Jet OLE DB provider over SQLite): translates Jet SQL as the programs write
' it into SQLite SQL. Jet column types, #date# literals, & concatenation, [names], "strings", TOP n, DISTINCTROW,
' * and ? in LIKE, True/False, Jet functions (IIf, Nz, Format, Mid, ... registered in JetFunctions.vb), '?' and
' @Name parameters, @@IDENTITY, CREATE INDEX ... WITH PRIMARY, ALTER TABLE ADD/ALTER/DROP, DROP INDEX x ON t.
Option Strict Off
Option Explicit On

Imports System.Collections.Generic
Imports System.Globalization
Imports System.Linq
Imports System.Text
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend Enum TokKind
        Ws
        Word
        QIdent
        Str
        Num
        Param
        Op
        LParen
        RParen
        Comma
        Semi
        Dot
    End Enum

    Friend Class Tok
        Friend Kind As TokKind
        Friend Text As String
        Friend Sub New(ByVal k As TokKind, ByVal t As String)
            Kind = k
            Text = t
        End Sub
        Friend ReadOnly Property Upper As String
            Get
                Return Text.ToUpperInvariant()
            End Get
        End Property
        Friend Function IsWord(ByVal ParamArray words() As String) As Boolean
            If Kind <> TokKind.Word Then Return False
            Dim u As String = Upper
            For Each w As String In words
                If u = w Then Return True
            Next
            Return False
        End Function
        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

    ''' <summary>One SQLite statement to run, or an action done in code (ALTER COLUMN, DROP COLUMN).</summary>
    Friend Class JetStep
        Friend Sql As String
        Friend Action As Action(Of SqliteConnection)
        Friend CountsRows As Boolean
    End Class

    Friend Class JetTranslation
        Friend ReadOnly Steps As New List(Of JetStep)
        Friend ParameterCount As Integer
        Friend IsDdl As Boolean
        Friend Sub AddSql(ByVal sql As String, Optional ByVal counts As Boolean = False)
            Steps.Add(New JetStep With {.Sql = sql, .CountsRows = counts})
        End Sub
    End Class

    Friend NotInheritable Class JetSql
        Private Sub New()
        End Sub

        Private Shared ReadOnly Cache As New Dictionary(Of String, JetTranslation)
        Private Shared ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture

        ''' <summary>Jet function name -> SQLite function (J_ ones are registered in JetFunctions.vb).</summary>
        Private Shared ReadOnly FunctionMap As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
            {"IIF", "J_IIF"}, {"NZ", "J_NZ"}, {"ISNULL", "J_ISNULL"}, {"FORMAT", "J_FORMAT"}, {"FORMAT$", "J_FORMAT"},
            {"MID", "J_MID"}, {"MID$", "J_MID"}, {"LEFT", "J_LEFT"}, {"LEFT$", "J_LEFT"}, {"RIGHT", "J_RIGHT"}, {"RIGHT$", "J_RIGHT"},
            {"LEN", "J_LEN"}, {"TRIM", "J_TRIM"}, {"TRIM$", "J_TRIM"}, {"LTRIM", "J_LTRIM"}, {"LTRIM$", "J_LTRIM"},
            {"RTRIM", "J_RTRIM"}, {"RTRIM$", "J_RTRIM"}, {"UCASE", "J_UCASE"}, {"UCASE$", "J_UCASE"}, {"LCASE", "J_LCASE"},
            {"LCASE$", "J_LCASE"}, {"VAL", "J_VAL"}, {"CLNG", "J_CLNG"}, {"CINT", "J_CINT"}, {"CBYTE", "J_CINT"},
            {"CDBL", "J_CDBL"}, {"CSNG", "J_CDBL"}, {"CSTR", "J_CSTR"}, {"CCUR", "J_CCUR"}, {"CDEC", "J_CCUR"},
            {"CDATE", "J_CDATE"}, {"CVDATE", "J_CDATE"}, {"DATEVALUE", "J_DATEVALUE"}, {"CBOOL", "J_CBOOL"}, {"CVAR", "J_CVAR"},
            {"DATESERIAL", "J_DATESERIAL"}, {"TIMESERIAL", "J_TIMESERIAL"}, {"YEAR", "J_YEAR"}, {"MONTH", "J_MONTH"},
            {"DAY", "J_DAY"}, {"HOUR", "J_HOUR"}, {"MINUTE", "J_MINUTE"}, {"SECOND", "J_SECOND"}, {"WEEKDAY", "J_WEEKDAY"},
            {"NOW", "J_NOW"}, {"DATE", "J_DATE"}, {"DATE$", "J_DATE"}, {"TIME", "J_TIME"}, {"TIME$", "J_TIME"},
            {"DATEADD", "J_DATEADD"}, {"DATEDIFF", "J_DATEDIFF"}, {"DATEPART", "J_DATEPART"}, {"INSTR", "J_INSTR"},
            {"INSTRREV", "J_INSTRREV"}, {"STRCOMP", "J_STRCOMP"}, {"SPACE", "J_SPACE"}, {"SPACE$", "J_SPACE"},
            {"STRING", "J_STRING"}, {"STRING$", "J_STRING"}, {"CHR", "J_CHR"}, {"CHR$", "J_CHR"}, {"CHRW", "J_CHR"},
            {"ASC", "J_ASC"}, {"ASCW", "J_ASC"}, {"STR", "J_STR"}, {"STR$", "J_STR"}, {"INT", "J_INT"}, {"FIX", "J_FIX"},
            {"ROUND", "J_ROUND"}, {"SGN", "J_SGN"}, {"SQR", "J_SQR"}, {"ISNUMERIC", "J_ISNUMERIC"}, {"ISDATE", "J_ISDATE"},
            {"SWITCH", "J_SWITCH"}, {"CHOOSE", "J_CHOOSE"}, {"STRCONV", "J_STRCONV"}, {"REPLACE", "J_REPLACE"},
            {"FIRST", "J_FIRST"}, {"LAST", "J_LAST"}, {"HEX", "J_HEX"}, {"HEX$", "J_HEX"}, {"STRREVERSE", "J_STRREVERSE"}}

        ''' <summary>Words that end an operand of &amp; (they bind looser than &amp;, or start a clause).</summary>
        Private Shared ReadOnly Boundary As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
            "SELECT", "WHERE", "AND", "OR", "NOT", "ON", "SET", "AS", "FROM", "THEN", "ELSE", "WHEN", "CASE", "END", "LIKE",
            "BETWEEN", "IN", "IS", "VALUES", "BY", "HAVING", "DISTINCT", "JOIN", "UNION", "ORDER", "GROUP", "INTO", "LIMIT",
            "ALL", "ASC", "DESC", "XOR", "EQV", "IMP", "ESCAPE", "GLOB", "INNER", "LEFT", "RIGHT", "OUTER", "UPDATE", "DELETE",
            "INSERT", "TOP", "DISTINCTROW"}

        Friend Shared Function Translate(ByVal jet As String) As JetTranslation
            Dim tr As JetTranslation = Nothing
            SyncLock Cache
                If Cache.TryGetValue(jet, tr) Then Return tr
            End SyncLock
            tr = New JetTranslation()
            Dim toks As List(Of Tok) = Tokenize(jet)
            NumberParameters(toks, tr)
            For Each stmt As List(Of Tok) In SplitOnSemicolons(toks)
                Try
                    TranslateStatement(stmt, tr)
                Catch ex As Exception When TypeOf ex Is ArgumentOutOfRangeException OrElse TypeOf ex Is IndexOutOfRangeException OrElse TypeOf ex Is NullReferenceException
                    ' an unfinished statement: SQLite reports the syntax error
                    tr.AddSql(JoinSpaced(stmt))
                End Try
            Next
            If tr.Steps.Count = 0 Then tr.AddSql("SELECT 1 WHERE 0")
            If JetErrors.Trace Then
                Console.Error.WriteLine("[JetOleDb] " & jet.Replace(vbCrLf, " ") & vbLf & "       -> " & String.Join(" ;; ", tr.Steps.Select(Function(s) If(s.Sql, "(action)"))))
            End If
            SyncLock Cache
                If Cache.Count > 5000 Then Cache.Clear()
                Cache(jet) = tr
            End SyncLock
            Return tr
        End Function

        ''' <summary>Splits a schema file into statements at ';' outside strings and brackets.</summary>
        Friend Shared Function SplitStatements(ByVal text As String) As List(Of String)
            Dim result As New List(Of String)
            Dim start As Integer = 0
            Dim quote As Char = Nothing
            For i As Integer = 0 To text.Length - 1
                Dim c As Char = text(i)
                If quote <> Nothing Then
                    If c = quote Then quote = Nothing
                ElseIf c = "'"c OrElse c = """"c Then
                    quote = c
                ElseIf c = "["c Then
                    quote = "]"c
                ElseIf c = ";"c Then
                    Dim st As String = text.Substring(start, i - start).Trim()
                    If st <> "" Then result.Add(st)
                    start = i + 1
                End If
            Next
            Dim rest As String = text.Substring(start).Trim()
            If rest <> "" Then result.Add(rest)
            Return result
        End Function

        ''' <summary>The index name Jet knows, from the SQLite index name table_name.</summary>
        Friend Shared Function IndexShortName(ByVal table As String, ByVal sqliteName As String) As String
            If sqliteName.StartsWith(table & "_", StringComparison.OrdinalIgnoreCase) Then Return sqliteName.Substring(table.Length + 1)
            Return sqliteName
        End Function

        Private Shared Function IndexLongName(ByVal table As String, ByVal jetName As String) As String
            If jetName.StartsWith(table & "_", StringComparison.OrdinalIgnoreCase) Then Return jetName
            Return table & "_" & jetName
        End Function

        Friend Shared Function QuoteIdent(ByVal name As String) As String
            Return """" & name.Replace("""", """""") & """"
        End Function

        Private Shared Function Unquote(ByVal t As Tok) As String
            If t.Kind = TokKind.QIdent Then Return t.Text.Substring(1, t.Text.Length - 2).Replace("""""", """")
            Return t.Text
        End Function

#Region "Tokenizer"

        Friend Shared Function Tokenize(ByVal s As String, Optional ByVal sqliteText As Boolean = False) As List(Of Tok)
            Dim list As New List(Of Tok)
            Dim i As Integer = 0
            Dim n As Integer = s.Length
            While i < n
                Dim c As Char = s(i)
                If Char.IsWhiteSpace(c) Then
                    Dim j As Integer = i
                    While j < n AndAlso Char.IsWhiteSpace(s(j))
                        j += 1
                    End While
                    list.Add(New Tok(TokKind.Ws, " "))
                    i = j
                ElseIf c = """"c AndAlso sqliteText Then
                    Dim j As Integer = i + 1
                    Dim sb As New StringBuilder()
                    While j < n
                        If s(j) = """"c Then
                            If j + 1 < n AndAlso s(j + 1) = """"c Then
                                sb.Append(""""c)
                                j += 2
                                Continue While
                            End If
                            Exit While
                        End If
                        sb.Append(s(j))
                        j += 1
                    End While
                    list.Add(New Tok(TokKind.QIdent, QuoteIdent(sb.ToString())))
                    i = j + 1
                ElseIf c = "'"c OrElse c = """"c Then
                    Dim sb As New StringBuilder()
                    Dim j As Integer = i + 1
                    While j < n
                        If s(j) = c Then
                            If j + 1 < n AndAlso s(j + 1) = c Then
                                sb.Append(c)
                                j += 2
                                Continue While
                            End If
                            Exit While
                        End If
                        sb.Append(s(j))
                        j += 1
                    End While
                    list.Add(New Tok(TokKind.Str, "'" & sb.ToString().Replace("'", "''") & "'"))
                    i = j + 1
                ElseIf c = "["c OrElse c = "`"c Then
                    Dim close As Char = If(c = "["c, "]"c, "`"c)
                    Dim j As Integer = s.IndexOf(close, i + 1)
                    If j < 0 Then j = n
                    list.Add(New Tok(TokKind.QIdent, QuoteIdent(s.Substring(i + 1, j - i - 1))))
                    i = j + 1
                ElseIf c = "#"c Then
                    Dim j As Integer = s.IndexOf("#"c, i + 1)
                    Dim d As DateTime
                    If j > i AndAlso ParseJetDate(s.Substring(i + 1, j - i - 1), d) Then
                        list.Add(New Tok(TokKind.Str, "'" & JetValues.DateText(d) & "'"))
                        i = j + 1
                    Else
                        list.Add(New Tok(TokKind.Op, "#"))
                        i += 1
                    End If
                ElseIf c = "?"c Then
                    list.Add(New Tok(TokKind.Param, "?"))
                    i += 1
                ElseIf c = "@"c Then
                    Dim j As Integer = i + 1
                    If j < n AndAlso s(j) = "@"c Then j += 1
                    While j < n AndAlso (Char.IsLetterOrDigit(s(j)) OrElse s(j) = "_"c)
                        j += 1
                    End While
                    Dim w As String = s.Substring(i, j - i)
                    If w.StartsWith("@@") Then
                        list.Add(New Tok(TokKind.Word, w))
                    Else
                        list.Add(New Tok(TokKind.Param, w))
                    End If
                    i = j
                ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso i + 1 < n AndAlso Char.IsDigit(s(i + 1)) AndAlso Not PrevIsName(list)) Then
                    Dim j As Integer = i
                    While j < n AndAlso (Char.IsDigit(s(j)) OrElse s(j) = "."c)
                        j += 1
                    End While
                    If j < n AndAlso (s(j) = "e"c OrElse s(j) = "E"c) AndAlso j + 1 < n AndAlso (Char.IsDigit(s(j + 1)) OrElse ((s(j + 1) = "+"c OrElse s(j + 1) = "-"c) AndAlso j + 2 < n AndAlso Char.IsDigit(s(j + 2)))) Then
                        j += 2
                        While j < n AndAlso Char.IsDigit(s(j))
                            j += 1
                        End While
                    End If
                    If j < n AndAlso (Char.IsLetter(s(j)) OrElse s(j) = "_"c) Then
                        ' a name that starts with a digit
                        While j < n AndAlso (Char.IsLetterOrDigit(s(j)) OrElse s(j) = "_"c)
                            j += 1
                        End While
                        list.Add(New Tok(TokKind.Word, s.Substring(i, j - i)))
                    Else
                        list.Add(New Tok(TokKind.Num, s.Substring(i, j - i)))
                    End If
                    i = j
                ElseIf Char.IsLetter(c) OrElse c = "_"c OrElse AscW(c) > 127 Then
                    Dim j As Integer = i
                    While j < n AndAlso (Char.IsLetterOrDigit(s(j)) OrElse s(j) = "_"c OrElse (AscW(s(j)) > 127 AndAlso Not Char.IsWhiteSpace(s(j))))
                        j += 1
                    End While
                    If j < n AndAlso s(j) = "$"c Then j += 1
                    list.Add(New Tok(TokKind.Word, s.Substring(i, j - i)))
                    i = j
                ElseIf c = "("c Then
                    list.Add(New Tok(TokKind.LParen, "(")) : i += 1
                ElseIf c = ")"c Then
                    list.Add(New Tok(TokKind.RParen, ")")) : i += 1
                ElseIf c = ","c Then
                    list.Add(New Tok(TokKind.Comma, ",")) : i += 1
                ElseIf c = ";"c Then
                    list.Add(New Tok(TokKind.Semi, ";")) : i += 1
                ElseIf c = "."c Then
                    list.Add(New Tok(TokKind.Dot, ".")) : i += 1
                Else
                    Dim two As String = If(i + 1 < n, s.Substring(i, 2), "")
                    If two = "<>" OrElse two = "<=" OrElse two = ">=" OrElse two = "!=" OrElse two = "||" Then
                        list.Add(New Tok(TokKind.Op, two))
                        i += 2
                    Else
                        list.Add(New Tok(TokKind.Op, c.ToString()))
                        i += 1
                    End If
                End If
            End While
            Return list
        End Function

        Private Shared Function PrevIsName(ByVal list As List(Of Tok)) As Boolean
            If list.Count = 0 Then Return False
            Dim t As Tok = list(list.Count - 1)
            Return t.Kind = TokKind.Word OrElse t.Kind = TokKind.QIdent OrElse t.Kind = TokKind.RParen
        End Function

        ''' <summary>A Jet date literal: yyyy/m/d or m/d/yyyy (US order), with an optional time.</summary>
        Friend Shared Function ParseJetDate(ByVal s As String, ByRef d As DateTime) As Boolean
            s = s.Trim()
            If s = "" Then Return False
            Dim fmts() As String = {"yyyy/M/d", "yyyy/M/d H:m:s", "yyyy/M/d H:m", "yyyy-M-d", "yyyy-M-d H:m:s", "yyyy-M-d H:m",
                                    "M/d/yyyy", "M/d/yyyy H:m:s", "M/d/yyyy H:m", "M/d/yyyy h:m:s tt", "M/d/yyyy h:m tt",
                                    "yyyy/M/d h:m:s tt", "H:m:s", "H:m", "h:m:s tt", "h:m tt", "M-d-yyyy", "d-MMM-yyyy", "MMMM d, yyyy"}
            If DateTime.TryParseExact(s, fmts, Inv, DateTimeStyles.AllowWhiteSpaces Or DateTimeStyles.NoCurrentDateDefault, d) Then
                If d.Year = 1 Then d = New DateTime(1899, 12, 30) + d.TimeOfDay
                Return True
            End If
            Return False
        End Function

        Private Shared Function SplitOnSemicolons(ByVal toks As List(Of Tok)) As List(Of List(Of Tok))
            Dim result As New List(Of List(Of Tok))
            Dim cur As New List(Of Tok)
            For Each t As Tok In toks
                If t.Kind = TokKind.Semi Then
                    If cur.Any(Function(x) x.Kind <> TokKind.Ws) Then result.Add(cur)
                    cur = New List(Of Tok)
                Else
                    cur.Add(t)
                End If
            Next
            If cur.Any(Function(x) x.Kind <> TokKind.Ws) Then result.Add(cur)
            Return result
        End Function

        ''' <summary>'?' takes the next position; @Name takes the position of its first appearance.</summary>
        Private Shared Sub NumberParameters(ByVal toks As List(Of Tok), ByVal tr As JetTranslation)
            Dim named As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)
            Dim k As Integer = 0
            For Each t As Tok In toks
                If t.Kind <> TokKind.Param Then Continue For
                Dim pos As Integer
                If t.Text = "?" Then
                    k += 1
                    pos = k
                ElseIf Not named.TryGetValue(t.Text, pos) Then
                    k += 1
                    pos = k
                    named(t.Text) = pos
                End If
                t.Text = "@p" & pos.ToString(Inv) & "_"
            Next
            tr.ParameterCount = k
        End Sub

#End Region

#Region "Statements"

        Private Shared Function NonWs(ByVal toks As List(Of Tok)) As List(Of Tok)
            Return toks.Where(Function(t) t.Kind <> TokKind.Ws).ToList()
        End Function

        Private Shared Function Join(ByVal toks As IEnumerable(Of Tok)) As String
            Dim sb As New StringBuilder()
            Dim prev As Tok = Nothing
            For Each t As Tok In toks
                If t.Kind = TokKind.Ws Then
                    If prev IsNot Nothing AndAlso prev.Kind <> TokKind.Ws Then sb.Append(" ")
                Else
                    sb.Append(t.Text)
                End If
                prev = t
            Next
            Return sb.ToString().Trim()
        End Function

        ''' <summary>Joins non-whitespace tokens with a space where SQL needs one.</summary>
        Private Shared Function JoinSpaced(ByVal toks As IEnumerable(Of Tok)) As String
            Dim sb As New StringBuilder()
            For Each t As Tok In toks
                If t.Kind = TokKind.Ws Then Continue For
                If sb.Length > 0 Then sb.Append(" ")
                sb.Append(t.Text)
            Next
            Return sb.ToString()
        End Function

        Private Shared Sub TranslateStatement(ByVal stmt As List(Of Tok), ByVal tr As JetTranslation)
            Dim nw As List(Of Tok) = NonWs(stmt)
            If nw.Count = 0 Then Return
            Dim first As String = If(nw(0).Kind = TokKind.Word, nw(0).Upper, "")
            Select Case first
                Case "CREATE"
                    tr.IsDdl = True
                    If nw.Count > 1 AndAlso nw(1).IsWord("TABLE") Then
                        CreateTable(nw, tr)
                        Return
                    ElseIf nw.Count > 1 AndAlso (nw(1).IsWord("INDEX") OrElse nw(1).IsWord("UNIQUE")) Then
                        CreateIndex(nw, tr)
                        Return
                    ElseIf nw.Count > 2 AndAlso (nw(1).IsWord("VIEW") OrElse nw(1).IsWord("PROCEDURE") OrElse nw(1).IsWord("PROC")) Then
                        Dim asIdx As Integer = nw.FindIndex(Function(t) t.IsWord("AS"))
                        If asIdx > 0 Then
                            Dim body As List(Of Tok) = stmt.SkipWhile(Function(t) Not t.IsWord("AS")).Skip(1).ToList()
                            tr.AddSql("CREATE VIEW " & nw(2).Text & " AS " & TranslateDml(body))
                            Return
                        End If
                    End If
                    tr.AddSql(TranslateDml(stmt))
                Case "ALTER"
                    tr.IsDdl = True
                    AlterTable(nw, tr)
                Case "DROP"
                    tr.IsDdl = True
                    If nw.Count >= 5 AndAlso nw(1).IsWord("INDEX") AndAlso nw(3).IsWord("ON") Then
                        tr.AddSql("DROP INDEX " & QuoteIdent(IndexLongName(Unquote(nw(4)), Unquote(nw(2)))))
                    ElseIf nw.Count >= 3 AndAlso (nw(1).IsWord("PROCEDURE") OrElse nw(1).IsWord("PROC")) Then
                        tr.AddSql("DROP VIEW " & nw(2).Text)
                    Else
                        tr.AddSql(JoinSpaced(nw))
                    End If
                Case "SELECT"
                    Dim intoIdx As Integer = TopLevelIndex(nw, "INTO")
                    Dim fromIdx As Integer = TopLevelIndex(nw, "FROM")
                    If intoIdx > 0 AndAlso (fromIdx < 0 OrElse intoIdx < fromIdx) AndAlso intoIdx + 1 < nw.Count Then
                        ' SELECT ... INTO NewTable FROM ... makes a table
                        Dim target As Tok = nw(intoIdx + 1)
                        Dim rest As New List(Of Tok)
                        rest.AddRange(nw.Take(intoIdx))
                        rest.AddRange(nw.Skip(intoIdx + 2))
                        tr.IsDdl = True
                        tr.AddSql("CREATE TABLE " & target.Text & " AS " & TranslateDml(SpaceOut(rest)))
                    Else
                        tr.AddSql(TranslateDml(stmt))
                    End If
                Case "INSERT", "UPDATE", "DELETE"
                    tr.AddSql(TranslateDml(stmt), True)
                Case Else
                    tr.AddSql(TranslateDml(stmt))
            End Select
        End Sub

        Private Shared Function SpaceOut(ByVal nw As List(Of Tok)) As List(Of Tok)
            Dim r As New List(Of Tok)
            For Each t As Tok In nw
                If r.Count > 0 Then r.Add(New Tok(TokKind.Ws, " "))
                r.Add(t)
            Next
            Return r
        End Function

        Private Shared Function TopLevelIndex(ByVal nw As List(Of Tok), ByVal word As String) As Integer
            Dim depth As Integer = 0
            For i As Integer = 0 To nw.Count - 1
                Select Case nw(i).Kind
                    Case TokKind.LParen : depth += 1
                    Case TokKind.RParen : depth -= 1
                    Case TokKind.Word
                        If depth = 0 AndAlso nw(i).Upper = word Then Return i
                End Select
            Next
            Return -1
        End Function

        ''' <summary>Splits tokens at commas of depth 0.</summary>
        Private Shared Function SplitTopCommas(ByVal nw As List(Of Tok)) As List(Of List(Of Tok))
            Dim items As New List(Of List(Of Tok))
            Dim cur As New List(Of Tok)
            Dim depth As Integer = 0
            For Each t As Tok In nw
                If t.Kind = TokKind.LParen Then depth += 1
                If t.Kind = TokKind.RParen Then depth -= 1
                If t.Kind = TokKind.Comma AndAlso depth = 0 Then
                    items.Add(cur)
                    cur = New List(Of Tok)
                Else
                    cur.Add(t)
                End If
            Next
            If cur.Count > 0 Then items.Add(cur)
            Return items
        End Function

        Private Shared Function MatchParen(ByVal nw As List(Of Tok), ByVal open As Integer) As Integer
            Dim depth As Integer = 0
            For i As Integer = open To nw.Count - 1
                If nw(i).Kind = TokKind.LParen Then depth += 1
                If nw(i).Kind = TokKind.RParen Then
                    depth -= 1
                    If depth = 0 Then Return i
                End If
            Next
            Return nw.Count - 1
        End Function

#End Region

#Region "DDL"

        ''' <summary>A Jet column type as SQLite declares it (kept readable as Jet's own name where SQLite's
        ''' type affinity allows it).</summary>
        Friend Shared Function MapType(ByVal typeWord As String, ByVal args As String, ByRef isCounter As Boolean) As String
            isCounter = False
            Dim u As String = typeWord.ToUpperInvariant()
            Select Case u
                Case "TEXT", "CHAR", "VARCHAR", "NCHAR", "NVARCHAR", "CHARACTER", "STRING", "ALPHANUMERIC"
                    Return u & args
                Case "MEMO", "NOTE", "LONGTEXT", "LONGCHAR", "NTEXT"
                    Return "LONGTEXT"
                Case "LONG", "INTEGER", "INT", "INTEGER4"
                    Return u
                Case "SHORT", "SMALLINT", "INTEGER2"
                    Return u
                Case "BYTE", "TINYINT", "INTEGER1"
                    Return u
                Case "CURRENCY", "MONEY"
                    Return "CURRENCY"
                Case "DECIMAL", "NUMERIC", "DEC"
                    Return "DECIMAL" & args
                Case "DOUBLE", "FLOAT", "FLOAT8", "IEEEDOUBLE", "NUMBER"
                    Return "DOUBLE"
                Case "SINGLE", "REAL", "FLOAT4", "IEEESINGLE"
                    Return "SINGLE"
                Case "DATE", "DATETIME", "TIME", "TIMESTAMP"
                    Return "DATETIME"
                Case "YESNO", "BIT", "BOOLEAN", "LOGICAL", "LOGICAL1"
                    Return u
                Case "COUNTER", "AUTOINCREMENT", "IDENTITY"
                    isCounter = True
                    Return "INTEGER"
                Case "BINARY", "VARBINARY", "LONGBINARY", "OLEOBJECT", "IMAGE", "GENERAL"
                    Return "BLOB"
                Case "GUID", "UNIQUEIDENTIFIER"
                    Return "GUID"
            End Select
            Return typeWord & args
        End Function

        Private Class ColumnDef
            Friend Name As String
            Friend Sql As String
            Friend PrimaryKeyName As String
            Friend IsCounter As Boolean
        End Class

        ''' <summary>name TYPE[(n)] [NOT NULL|NULL] [DEFAULT x] [CONSTRAINT n] [PRIMARY KEY] [UNIQUE] [WITH COMP]</summary>
        Private Shared Function ParseColumnDef(ByVal item As List(Of Tok), ByVal allowPk As Boolean) As ColumnDef
            Dim cd As New ColumnDef()
            cd.Name = Unquote(item(0))
            Dim sb As New StringBuilder(QuoteIdent(cd.Name))
            Dim i As Integer = 1
            If i < item.Count AndAlso item(i).Kind = TokKind.Word AndAlso Not IsConstraintWord(item(i)) Then
                Dim typeWord As String = item(i).Text
                i += 1
                ' two-word types: DOUBLE PRECISION, CHARACTER VARYING, LONG BINARY, LONG TEXT
                If i < item.Count AndAlso item(i).IsWord("PRECISION", "VARYING", "BINARY", "TEXT", "VARCHAR") Then
                    typeWord = If(item(i).IsWord("PRECISION"), "DOUBLE", If(item(i).IsWord("BINARY"), "LONGBINARY", If(item(i).IsWord("TEXT"), "LONGTEXT", typeWord)))
                    i += 1
                End If
                Dim args As String = ""
                If i < item.Count AndAlso item(i).Kind = TokKind.LParen Then
                    Dim j As Integer = MatchParen(item, i)
                    args = String.Concat(item.Skip(i).Take(j - i + 1).Select(Function(t) t.Text))
                    i = j + 1
                End If
                sb.Append(" ").Append(MapType(typeWord, args, cd.IsCounter))
            End If
            Dim pendingConstraint As String = Nothing
            While i < item.Count
                Dim t As Tok = item(i)
                If t.IsWord("WITH") AndAlso i + 1 < item.Count AndAlso item(i + 1).IsWord("COMP", "COMPRESSION") Then
                    i += 2
                    Continue While
                End If
                If t.IsWord("CONSTRAINT") AndAlso i + 1 < item.Count Then
                    pendingConstraint = Unquote(item(i + 1))
                    i += 2
                    Continue While
                End If
                If t.IsWord("PRIMARY") AndAlso i + 1 < item.Count AndAlso item(i + 1).IsWord("KEY") Then
                    ' A COUNTER column becomes a plain INTEGER here unless it is declared PRIMARY
                    ' KEY in the column and the table has no table-level primary key. SQLite fills
                    ' in values on its own only for an INTEGER PRIMARY KEY, so any other counter
                    ' column gets no automatic numbers in this stub, unlike Jet, which numbers
                    ' every COUNTER column.
                    If cd.IsCounter AndAlso allowPk Then
                        sb.Append(" PRIMARY KEY AUTOINCREMENT")
                    Else
                        cd.PrimaryKeyName = If(pendingConstraint, "PrimaryKey")
                    End If
                    pendingConstraint = Nothing
                    i += 2
                    Continue While
                End If
                If t.IsWord("DEFAULT") AndAlso i + 1 < item.Count Then
                    ' DEFAULT value: a literal, a signed number or an expression in brackets
                    Dim j As Integer = i + 1
                    Dim exprToks As New List(Of Tok)
                    If item(j).Kind = TokKind.Op AndAlso (item(j).Text = "-" OrElse item(j).Text = "+") AndAlso j + 1 < item.Count Then
                        exprToks.Add(item(j)) : exprToks.Add(item(j + 1)) : j += 2
                    ElseIf item(j).Kind = TokKind.LParen Then
                        Dim k As Integer = MatchParen(item, j)
                        exprToks.AddRange(item.Skip(j).Take(k - j + 1)) : j = k + 1
                    ElseIf item(j).Kind = TokKind.Word AndAlso j + 1 < item.Count AndAlso item(j + 1).Kind = TokKind.LParen Then
                        Dim k As Integer = MatchParen(item, j + 1)
                        exprToks.AddRange(item.Skip(j).Take(k - j + 1)) : j = k + 1
                    Else
                        exprToks.Add(item(j)) : j += 1
                    End If
                    Dim expr As String = TranslateDml(SpaceOut(exprToks))
                    If exprToks.Count = 1 AndAlso (exprToks(0).Kind = TokKind.Str OrElse exprToks(0).Kind = TokKind.Num) Then
                        sb.Append(" DEFAULT ").Append(expr)
                    Else
                        sb.Append(" DEFAULT (").Append(expr).Append(")")
                    End If
                    i = j
                    Continue While
                End If
                sb.Append(" ").Append(t.Text)
                i += 1
            End While
            cd.Sql = sb.ToString()
            Return cd
        End Function

        Private Shared Function IsConstraintWord(ByVal t As Tok) As Boolean
            Return t.IsWord("NOT", "NULL", "PRIMARY", "UNIQUE", "CONSTRAINT", "DEFAULT", "REFERENCES", "WITH")
        End Function

        ''' <summary>CONSTRAINT n PRIMARY KEY (cols) | CONSTRAINT n UNIQUE (cols) | PRIMARY KEY (cols) | FOREIGN KEY ...:
        ''' returns the CREATE INDEX for the table, or "" for constraints Jet keeps and SQLite need not.</summary>
        Private Shared Function ConstraintToIndex(ByVal table As String, ByVal item As List(Of Tok), ByVal counter As Integer) As String
            Dim i As Integer = 0
            Dim name As String = Nothing
            If item(0).IsWord("CONSTRAINT") Then
                name = Unquote(item(1))
                i = 2
            End If
            Dim unique As Boolean
            If i < item.Count AndAlso item(i).IsWord("PRIMARY") Then
                unique = True
                If name Is Nothing Then name = "PrimaryKey"
                i += 2
            ElseIf i < item.Count AndAlso item(i).IsWord("UNIQUE") Then
                unique = True
                If name Is Nothing Then name = "Index_" & counter.ToString(Inv)
                i += 1
            Else
                ' FOREIGN KEY and any other constraint that is not PRIMARY KEY or UNIQUE give no
                ' SQL here, so no relationship is enforced, unlike Jet, which rejects rows that
                ' break a FOREIGN KEY constraint.
                Return ""
            End If
            If i >= item.Count OrElse item(i).Kind <> TokKind.LParen Then Return ""
            Dim j As Integer = MatchParen(item, i)
            Dim cols As String = JoinSpaced(item.Skip(i).Take(j - i + 1))
            Return "CREATE " & If(unique, "UNIQUE ", "") & "INDEX " & QuoteIdent(IndexLongName(table, name)) & " ON " & QuoteIdent(table) & " " & cols
        End Function

        Private Shared Function IsTableConstraint(ByVal item As List(Of Tok)) As Boolean
            Return item.Count > 0 AndAlso (item(0).IsWord("CONSTRAINT") OrElse (item(0).IsWord("PRIMARY") AndAlso item.Count > 1 AndAlso item(1).IsWord("KEY")) OrElse
                (item(0).IsWord("UNIQUE") AndAlso item.Count > 1 AndAlso item(1).Kind = TokKind.LParen) OrElse (item(0).IsWord("FOREIGN") AndAlso item.Count > 1 AndAlso item(1).IsWord("KEY")))
        End Function

        Private Shared Sub CreateTable(ByVal nw As List(Of Tok), ByVal tr As JetTranslation)
            Dim table As String = Unquote(nw(2))
            Dim open As Integer = 3
            If open >= nw.Count OrElse nw(open).Kind <> TokKind.LParen Then
                tr.AddSql(JoinSpaced(nw))
                Return
            End If
            Dim close As Integer = MatchParen(nw, open)
            Dim items As List(Of List(Of Tok)) = SplitTopCommas(nw.Skip(open + 1).Take(close - open - 1).ToList())
            Dim hasTablePk As Boolean = items.Any(Function(it) IsTableConstraint(it) AndAlso it.Any(Function(t) t.IsWord("PRIMARY")))
            Dim cols As New List(Of String)
            Dim indexes As New List(Of String)
            Dim counter As Integer = 0
            For Each item As List(Of Tok) In items
                If item.Count = 0 Then Continue For
                If IsTableConstraint(item) Then
                    counter += 1
                    Dim ix As String = ConstraintToIndex(table, item, counter)
                    If ix <> "" Then indexes.Add(ix)
                    Continue For
                End If
                Dim cd As ColumnDef = ParseColumnDef(item, Not hasTablePk)
                cols.Add(cd.Sql)
                If cd.PrimaryKeyName IsNot Nothing Then
                    indexes.Add("CREATE UNIQUE INDEX " & QuoteIdent(IndexLongName(table, cd.PrimaryKeyName)) & " ON " & QuoteIdent(table) & " (" & QuoteIdent(cd.Name) & ")")
                End If
            Next
            tr.AddSql("CREATE TABLE " & QuoteIdent(table) & " (" & String.Join(", ", cols) & ")")
            For Each ix As String In indexes
                tr.AddSql(ix)
            Next
        End Sub

        Private Shared Sub CreateIndex(ByVal nw As List(Of Tok), ByVal tr As JetTranslation)
            ' CREATE [UNIQUE] INDEX name ON table (cols) [WITH PRIMARY | DISALLOW NULL | IGNORE NULL]
            Dim i As Integer = 1
            Dim unique As Boolean = False
            If nw(i).IsWord("UNIQUE") Then
                unique = True
                i += 1
            End If
            i += 1 ' INDEX
            Dim name As String = Unquote(nw(i))
            i += 1
            If i >= nw.Count OrElse Not nw(i).IsWord("ON") Then
                tr.AddSql(JoinSpaced(nw))
                Return
            End If
            Dim table As String = Unquote(nw(i + 1))
            Dim open As Integer = i + 2
            Dim close As Integer = MatchParen(nw, open)
            Dim cols As String = JoinSpaced(nw.Skip(open).Take(close - open + 1))
            ' Only PRIMARY among the WITH options has an effect here, and it only makes the index
            ' unique. DISALLOW NULL is dropped, unlike Jet, where it rejects Null in the indexed
            ' columns. PRIMARY in Jet also makes the index the table's primary key.
            For k As Integer = close + 1 To nw.Count - 1
                If nw(k).IsWord("PRIMARY") Then unique = True
            Next
            tr.AddSql("CREATE " & If(unique, "UNIQUE ", "") & "INDEX " & QuoteIdent(IndexLongName(table, name)) & " ON " & QuoteIdent(table) & " " & cols)
        End Sub

        Private Shared Sub AlterTable(ByVal nw As List(Of Tok), ByVal tr As JetTranslation)
            If nw.Count < 4 OrElse Not nw(1).IsWord("TABLE") Then
                tr.AddSql(JoinSpaced(nw))
                Return
            End If
            Dim table As String = Unquote(nw(2))
            Dim verb As Tok = nw(3)
            Dim rest As List(Of Tok) = nw.Skip(4).ToList()
            If verb.IsWord("ADD") Then
                If rest.Count > 0 AndAlso rest(0).IsWord("COLUMN") Then rest = rest.Skip(1).ToList()
                Dim counter As Integer = 0
                For Each item As List(Of Tok) In SplitTopCommas(rest)
                    If item.Count = 0 Then Continue For
                    If item(0).IsWord("COLUMN") Then item = item.Skip(1).ToList()
                    If IsTableConstraint(item) Then
                        counter += 1
                        Dim ix As String = ConstraintToIndex(table, item, counter)
                        If ix <> "" Then tr.AddSql(ix)
                        Continue For
                    End If
                    Dim cd As ColumnDef = ParseColumnDef(item, False)
                    Dim sql As String = cd.Sql
                    ' SQLite cannot add a NOT NULL column without a default; Jet allows it on any table.
                    If sql.ToUpperInvariant().Contains(" NOT NULL") AndAlso Not sql.ToUpperInvariant().Contains(" DEFAULT ") Then
                        sql = ReplaceWord(sql, "NOT NULL", "")
                    End If
                    ' UNIQUE on an added column is removed and no index takes its place, so
                    ' duplicate values are accepted, unlike Jet, which enforces the constraint on
                    ' the new column.
                    sql = ReplaceWord(sql, "UNIQUE", "")
                    tr.AddSql("ALTER TABLE " & QuoteIdent(table) & " ADD COLUMN " & sql)
                    If cd.PrimaryKeyName IsNot Nothing Then
                        tr.AddSql("CREATE UNIQUE INDEX " & QuoteIdent(IndexLongName(table, cd.PrimaryKeyName)) & " ON " & QuoteIdent(table) & " (" & QuoteIdent(cd.Name) & ")")
                    End If
                Next
            ElseIf verb.IsWord("DROP") Then
                If rest.Count > 1 AndAlso rest(0).IsWord("CONSTRAINT") Then
                    tr.AddSql("DROP INDEX " & QuoteIdent(IndexLongName(table, Unquote(rest(1)))))
                    Return
                End If
                If rest.Count > 0 AndAlso rest(0).IsWord("COLUMN") Then rest = rest.Skip(1).ToList()
                For Each item As List(Of Tok) In SplitTopCommas(rest)
                    If item.Count = 0 Then Continue For
                    Dim col As String = Unquote(item(0))
                    tr.Steps.Add(New JetStep With {.Action = Sub(cn) JetAlter.DropColumn(cn, table, col)})
                Next
            ElseIf verb.IsWord("ALTER") Then
                If rest.Count > 0 AndAlso rest(0).IsWord("COLUMN") Then rest = rest.Skip(1).ToList()
                Dim cd As ColumnDef = ParseColumnDef(rest, False)
                Dim colName As String = cd.Name
                Dim colSql As String = cd.Sql
                tr.Steps.Add(New JetStep With {.Action = Sub(cn) JetAlter.AlterColumn(cn, table, colName, colSql)})
            Else
                tr.AddSql(JoinSpaced(nw))
            End If
        End Sub

        Private Shared Function ReplaceWord(ByVal s As String, ByVal word As String, ByVal repl As String) As String
            Return Text.RegularExpressions.Regex.Replace(s, "\b" & word.Replace(" ", "\s+") & "\b", repl, Text.RegularExpressions.RegexOptions.IgnoreCase)
        End Function

#End Region

#Region "DML"

        ''' <summary>Translates an expression-level statement (SELECT, INSERT, UPDATE, DELETE, or part of one).</summary>
        Friend Shared Function TranslateDml(ByVal stmt As List(Of Tok)) As String
            Dim toks As New List(Of Tok)(stmt.Select(Function(t) New Tok(t.Kind, t.Text)))
            RewriteWords(toks)
            toks = toks.Where(Function(t) Not (t.Kind = TokKind.Ws AndAlso t.Text = "")).ToList()
            TopToLimit(toks)
            NameDuplicateColumns(toks)
            ConcatChains(toks)
            FixDelete(toks)
            FixUpdate(toks)
            NumericTexts(toks)
            Return Join(toks)
        End Function

        Private Shared Function NextIdx(ByVal toks As List(Of Tok), ByVal i As Integer) As Integer
            Dim j As Integer = i + 1
            While j < toks.Count AndAlso toks(j).Kind = TokKind.Ws
                j += 1
            End While
            Return j
        End Function

        Private Shared Function PrevIdx(ByVal toks As List(Of Tok), ByVal i As Integer) As Integer
            Dim j As Integer = i - 1
            While j >= 0 AndAlso toks(j).Kind = TokKind.Ws
                j -= 1
            End While
            Return j
        End Function

        Private Shared Function IsOperandEnd(ByVal t As Tok) As Boolean
            Select Case t.Kind
                Case TokKind.Num, TokKind.Str, TokKind.QIdent, TokKind.Param, TokKind.RParen
                    Return True
                Case TokKind.Word
                    Return Not Boundary.Contains(t.Text)
            End Select
            Return False
        End Function

        Private Shared Sub RewriteWords(ByVal toks As List(Of Tok))
            For i As Integer = 0 To toks.Count - 1
                Dim t As Tok = toks(i)
                Dim ni As Integer = NextIdx(toks, i)
                Dim pi As Integer = PrevIdx(toks, i)
                Dim nextTok As Tok = If(ni < toks.Count, toks(ni), Nothing)
                Dim prevTok As Tok = If(pi >= 0, toks(pi), Nothing)
                Dim afterDot As Boolean = prevTok IsNot Nothing AndAlso prevTok.Kind = TokKind.Dot
                Select Case t.Kind
                    Case TokKind.Word
                        Dim u As String = t.Upper
                        If afterDot Then Continue For
                        If nextTok IsNot Nothing AndAlso nextTok.Kind = TokKind.LParen Then
                            Dim mapped As String = Nothing
                            If FunctionMap.TryGetValue(t.Text, mapped) Then t.Text = mapped
                            Continue For
                        End If
                        Select Case u
                            Case "TRUE" : t.Kind = TokKind.Num : t.Text = "-1"
                            Case "FALSE" : t.Kind = TokKind.Num : t.Text = "0"
                            Case "@@IDENTITY" : t.Text = "last_insert_rowid()"
                            Case "DISTINCTROW" : t.Kind = TokKind.Ws : t.Text = ""
                            Case "ALIKE" : t.Text = "LIKE"
                            Case "MOD"
                                If prevTok IsNot Nothing AndAlso IsOperandEnd(prevTok) Then t.Kind = TokKind.Op : t.Text = "%"
                            Case "LIKE"
                                If nextTok IsNot Nothing AndAlso nextTok.Kind = TokKind.Str Then
                                    nextTok.Text = nextTok.Text.Replace("*", "%").Replace("?", "_")
                                End If
                            Case "NOW", "DATE", "TIME"
                                ' Jet allows Now and Date without brackets in queries
                                If prevTok IsNot Nothing AndAlso Not prevTok.IsWord("AS") AndAlso (prevTok.Kind = TokKind.Op OrElse prevTok.Kind = TokKind.Comma OrElse prevTok.IsWord("SELECT", "WHERE", "AND", "OR", "SET", "VALUES", "BETWEEN", "THEN", "ELSE")) Then
                                    t.Text = FunctionMap(u) & "()"
                                End If
                        End Select
                    Case TokKind.Op
                        ' Jet's \ rounds both operands to whole numbers and gives a whole
                        ' quotient, while SQLite's / gives a fractional result once either operand
                        ' is real. For example, 7.5 \ 2 is 4 in Jet (8 \ 2), but 7.5 / 2 is 3.75
                        ' here.
                        If t.Text = "\" Then t.Text = "/"
                        If t.Text = "!" AndAlso prevTok IsNot Nothing AndAlso (prevTok.Kind = TokKind.Word OrElse prevTok.Kind = TokKind.QIdent) Then
                            t.Kind = TokKind.Dot : t.Text = "."
                        End If
                End Select
            Next
        End Sub

        Private Shared Function Depths(ByVal toks As List(Of Tok)) As Integer()
            Dim d(toks.Count - 1) As Integer
            Dim depth As Integer = 0
            For i As Integer = 0 To toks.Count - 1
                If toks(i).Kind = TokKind.RParen Then depth -= 1
                d(i) = depth
                If toks(i).Kind = TokKind.LParen Then depth += 1
            Next
            Return d
        End Function

        Private Shared Function IsAmp(ByVal t As Tok) As Boolean
            Return t.Kind = TokKind.Op AndAlso t.Text = "&"
        End Function

        Private Shared Function StopsOperand(ByVal t As Tok) As Boolean
            Select Case t.Kind
                Case TokKind.Comma, TokKind.Semi
                    Return True
                Case TokKind.Op
                    Select Case t.Text
                        Case "=", "<", ">", "<>", "<=", ">=", "!=", "&"
                            Return True
                    End Select
                    Return False
                Case TokKind.Word
                    Return Boundary.Contains(t.Text)
            End Select
            Return False
        End Function

        ''' <summary>a &amp; b &amp; c becomes J_CAT(a, b, c): Jet's &amp; takes Null as "" and writes numbers as text.</summary>
        Private Shared Sub ConcatChains(ByVal toks As List(Of Tok))
            Do
                Dim d() As Integer = Depths(toks)
                Dim best As Integer = -1
                For i As Integer = 0 To toks.Count - 1
                    If IsAmp(toks(i)) AndAlso (best < 0 OrElse d(i) > d(best)) Then best = i
                Next
                If best < 0 Then Exit Do
                Dim depth As Integer = d(best)
                ' left operand of the first & of the chain that holds 'best'
                Dim firstAmp As Integer = best
                Dim start As Integer = OperandStart(toks, d, firstAmp, depth)
                While start > 0
                    Dim p As Integer = PrevIdx(toks, start)
                    If p >= 0 AndAlso IsAmp(toks(p)) AndAlso d(p) = depth Then
                        firstAmp = p
                        start = OperandStart(toks, d, p, depth)
                    Else
                        Exit While
                    End If
                End While
                Dim operands As New List(Of String)
                operands.Add(Join(toks.Skip(start).Take(firstAmp - start)))
                Dim amp As Integer = firstAmp
                Dim finish As Integer
                Do
                    finish = OperandEnd(toks, d, amp, depth)
                    operands.Add(Join(toks.Skip(amp + 1).Take(finish - amp)))
                    Dim nx As Integer = NextIdx(toks, finish)
                    If nx < toks.Count AndAlso IsAmp(toks(nx)) AndAlso d(nx) = depth Then
                        amp = nx
                    Else
                        Exit Do
                    End If
                Loop
                Dim repl As New Tok(TokKind.Word, "J_CAT(" & String.Join(", ", operands) & ")")
                toks.RemoveRange(start, finish - start + 1)
                toks.Insert(start, repl)
            Loop
        End Sub

        Private Shared Function OperandStart(ByVal toks As List(Of Tok), ByVal d() As Integer, ByVal amp As Integer, ByVal depth As Integer) As Integer
            Dim i As Integer = amp - 1
            Dim start As Integer = amp
            While i >= 0
                If d(i) < depth Then Exit While ' the '(' that opens this level
                If d(i) = depth AndAlso StopsOperand(toks(i)) Then Exit While
                If toks(i).Kind <> TokKind.Ws Then start = i
                i -= 1
            End While
            Return start
        End Function

        Private Shared Function OperandEnd(ByVal toks As List(Of Tok), ByVal d() As Integer, ByVal amp As Integer, ByVal depth As Integer) As Integer
            Dim i As Integer = amp + 1
            Dim finish As Integer = amp
            While i < toks.Count
                If d(i) < depth Then Exit While ' the ')' that closes this level
                If d(i) = depth AndAlso StopsOperand(toks(i)) Then Exit While
                If toks(i).Kind <> TokKind.Ws Then finish = i
                i += 1
            End While
            Return finish
        End Function

        ''' <summary>SELECT a.Col, b.Col: Jet names such columns "a.Col" and "b.Col" (SQLite would name both "Col").</summary>
        Private Shared Sub NameDuplicateColumns(ByVal toks As List(Of Tok))
            Dim d() As Integer = Depths(toks)
            Dim sel As Integer = -1
            Dim frm As Integer = -1
            For i As Integer = 0 To toks.Count - 1
                If d(i) <> 0 Then Continue For
                If sel < 0 AndAlso toks(i).IsWord("SELECT") Then sel = i
                If sel >= 0 AndAlso toks(i).IsWord("FROM") Then frm = i : Exit For
            Next
            If sel < 0 OrElse frm < 0 Then Return
            ' the select list items of the form q.c
            Dim items As New List(Of Integer())
            Dim start As Integer = sel + 1
            For i As Integer = sel + 1 To frm
                If i = frm OrElse (d(i) = 0 AndAlso toks(i).Kind = TokKind.Comma) Then
                    Dim idx As New List(Of Integer)
                    For k As Integer = start To i - 1
                        If toks(k).Kind <> TokKind.Ws Then idx.Add(k)
                    Next
                    If idx.Count = 3 AndAlso (toks(idx(0)).Kind = TokKind.Word OrElse toks(idx(0)).Kind = TokKind.QIdent) AndAlso
                       toks(idx(1)).Kind = TokKind.Dot AndAlso (toks(idx(2)).Kind = TokKind.Word OrElse toks(idx(2)).Kind = TokKind.QIdent) Then
                        items.Add(idx.ToArray())
                    End If
                    start = i + 1
                End If
            Next
            Dim counts As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)
            For Each it As Integer() In items
                Dim c As String = Unquote(toks(it(2)))
                counts(c) = If(counts.ContainsKey(c), counts(c), 0) + 1
            Next
            For Each it As Integer() In items
                Dim c As String = Unquote(toks(it(2)))
                If counts(c) > 1 Then
                    toks(it(2)).Text = toks(it(2)).Text & " AS " & QuoteIdent(Unquote(toks(it(0))) & "." & c)
                End If
            Next
        End Sub

        ''' <summary>SELECT [DISTINCT] TOP n [PERCENT] ... becomes SELECT [DISTINCT] ... LIMIT n at the end of that SELECT.</summary>
        Private Shared Sub TopToLimit(ByVal toks As List(Of Tok))
            Dim i As Integer = toks.Count - 1
            While i >= 0
                If toks(i).IsWord("TOP") Then
                    Dim p As Integer = PrevIdx(toks, i)
                    If p >= 0 AndAlso toks(p).IsWord("DISTINCT", "ALL") Then p = PrevIdx(toks, p)
                    Dim n As Integer = NextIdx(toks, i)
                    If p >= 0 AndAlso toks(p).IsWord("SELECT") AndAlso n < toks.Count AndAlso (toks(n).Kind = TokKind.Num OrElse toks(n).Kind = TokKind.Param) Then
                        Dim limit As String = toks(n).Text
                        Dim removeTo As Integer = n
                        Dim pc As Integer = NextIdx(toks, n)
                        ' PERCENT is dropped and n is used as a row count: TOP 10 PERCENT gives 10
                        ' rows here, unlike Jet, which returns 10 percent of the rows.
                        If pc < toks.Count AndAlso toks(pc).IsWord("PERCENT") Then removeTo = pc
                        Dim d() As Integer = Depths(toks)
                        Dim depth As Integer = d(i)
                        Dim e As Integer = removeTo + 1
                        While e < toks.Count AndAlso d(e) >= depth
                            e += 1
                        End While
                        toks.InsertRange(e, New Tok() {New Tok(TokKind.Ws, " "), New Tok(TokKind.Word, "LIMIT"), New Tok(TokKind.Ws, " "), New Tok(TokKind.Num, limit)})
                        toks.RemoveRange(i, removeTo - i + 1)
                    End If
                End If
                i -= 1
            End While
        End Sub

        ''' <summary>DELETE * FROM t / DELETE t.* FROM t / DELETE t FROM t becomes DELETE FROM t.</summary>
        Private Shared Sub FixDelete(ByVal toks As List(Of Tok))
            Dim first As Integer = NextIdx(toks, -1)
            If first >= toks.Count OrElse Not toks(first).IsWord("DELETE") Then Return
            Dim fromIdx As Integer = -1
            For i As Integer = first + 1 To toks.Count - 1
                If toks(i).IsWord("FROM") Then fromIdx = i : Exit For
            Next
            If fromIdx > first + 1 Then
                toks.RemoveRange(first + 1, fromIdx - first - 1)
                toks.Insert(first + 1, New Tok(TokKind.Ws, " "))
            End If
        End Sub

        ''' <summary>UPDATE t SET t.col = x: SQLite takes the column name without the table in SET.
        ''' UPDATE a INNER JOIN b ON c SET ... WHERE w becomes UPDATE a SET ... FROM b WHERE (c) AND (w).</summary>
        Private Shared Sub FixUpdate(ByVal toks As List(Of Tok))
            Dim first As Integer = NextIdx(toks, -1)
            If first >= toks.Count OrElse Not toks(first).IsWord("UPDATE") Then Return
            Dim d() As Integer = Depths(toks)
            Dim setIdx As Integer = -1
            Dim whereIdx As Integer = -1
            For i As Integer = first + 1 To toks.Count - 1
                If d(i) = 0 AndAlso toks(i).IsWord("SET") AndAlso setIdx < 0 Then setIdx = i
                If d(i) = 0 AndAlso toks(i).IsWord("WHERE") AndAlso setIdx >= 0 Then whereIdx = i : Exit For
            Next
            If setIdx < 0 Then Return
            ' strip qualifiers of the assigned columns
            Dim assignStart As Boolean = True
            Dim k As Integer = setIdx + 1
            Dim endSet As Integer = If(whereIdx < 0, toks.Count, whereIdx)
            While k < endSet
                If toks(k).Kind = TokKind.Ws Then k += 1 : Continue While
                If assignStart Then
                    Dim a As Integer = k
                    Dim b As Integer = NextIdx(toks, a)
                    Dim c As Integer = NextIdx(toks, b)
                    If b < endSet AndAlso toks(b).Kind = TokKind.Dot AndAlso c < endSet AndAlso (toks(c).Kind = TokKind.Word OrElse toks(c).Kind = TokKind.QIdent) Then
                        Dim cn As Integer = NextIdx(toks, c)
                        If cn < endSet AndAlso toks(cn).Kind = TokKind.Op AndAlso toks(cn).Text = "=" Then
                            toks(a).Text = "" : toks(a).Kind = TokKind.Ws
                            toks(b).Text = "" : toks(b).Kind = TokKind.Ws
                        End If
                    End If
                    assignStart = False
                End If
                If d(k) = 0 AndAlso toks(k).Kind = TokKind.Comma Then assignStart = True
                k += 1
            End While
            ' UPDATE with a join
            Dim joinIdx As Integer = -1
            Dim onIdx As Integer = -1
            For i As Integer = first + 1 To setIdx - 1
                If d(i) = 0 AndAlso toks(i).IsWord("JOIN") AndAlso joinIdx < 0 Then joinIdx = i
                If d(i) = 0 AndAlso toks(i).IsWord("ON") AndAlso joinIdx >= 0 AndAlso onIdx < 0 Then onIdx = i
            Next
            If joinIdx < 0 OrElse onIdx < 0 Then Return
            Dim kw As Integer = PrevIdx(toks, joinIdx)
            While kw > first AndAlso toks(kw).IsWord("INNER", "LEFT", "RIGHT", "OUTER")
                kw = PrevIdx(toks, kw)
            End While
            Dim target As String = Join(toks.Skip(first + 1).Take(kw - first))
            Dim other As String = Join(toks.Skip(joinIdx + 1).Take(onIdx - joinIdx - 1))
            Dim cond As String = Join(toks.Skip(onIdx + 1).Take(setIdx - onIdx - 1))
            Dim setPart As String = Join(toks.Skip(setIdx + 1).Take(endSet - setIdx - 1))
            Dim wherePart As String = If(whereIdx < 0, "", Join(toks.Skip(whereIdx + 1)))
            Dim sql As String = "UPDATE " & target & " SET " & setPart & " FROM " & other & " WHERE (" & cond & ")" & If(wherePart <> "", " AND (" & wherePart & ")", "")
            toks.Clear()
            toks.Add(New Tok(TokKind.Word, sql))
        End Sub

        ''' <summary>INSERT INTO t [(c, ...)] VALUES (v, ...): Jet stores numeric text given to a numeric column as the number
        ''' ('105,000' into a DOUBLE is 105000), where SQLite keeps text with thousands separators as text. Such a value
        ''' goes through J_TOCOLUMN with the declared type of its column.</summary>
        Private Shared Sub NumericTexts(ByVal toks As List(Of Tok))
            Dim nw As List(Of Tok) = NonWs(toks)
            If nw.Count < 5 OrElse Not nw(0).IsWord("INSERT") OrElse Not nw(1).IsWord("INTO") Then Return
            Dim cols As List(Of List(Of Tok)) = Nothing
            Dim v As Integer = 3
            If nw(3).Kind = TokKind.LParen Then
                cols = SplitTopCommas(nw.GetRange(4, MatchParen(nw, 3) - 4))
                v = MatchParen(nw, 3) + 1
            End If
            If v + 1 >= nw.Count OrElse Not nw(v).IsWord("VALUES") OrElse nw(v + 1).Kind <> TokKind.LParen Then Return
            Dim vals As List(Of List(Of Tok)) = SplitTopCommas(nw.GetRange(v + 2, MatchParen(nw, v + 1) - v - 2))
            For i As Integer = 0 To vals.Count - 1
                If vals(i).Count <> 1 OrElse vals(i)(0).Kind <> TokKind.Str OrElse Not vals(i)(0).Text.Contains(",") Then Continue For
                Dim t As Tok = vals(i)(0)
                Dim d As Double
                If Not Double.TryParse(t.Text.Substring(1, t.Text.Length - 2), NumberStyles.Float Or NumberStyles.AllowThousands, Inv, d) Then Continue For
                Dim col As String = "cid = " & i.ToString(Inv)
                If cols IsNot Nothing Then
                    If i >= cols.Count OrElse cols(i).Count = 0 Then Continue For
                    col = "name = '" & Unquote(cols(i).Last()).Replace("'", "''") & "' COLLATE NOCASE"
                End If
                t.Kind = TokKind.Word
                t.Text = "J_TOCOLUMN((SELECT type FROM pragma_table_info('" & Unquote(nw(2)).Replace("'", "''") & "') WHERE " & col & "), " & t.Text & ")"
            Next
        End Sub

#End Region

    End Class

    ''' <summary>ALTER TABLE ... ALTER COLUMN / DROP COLUMN on SQLite: the table is made again with the new column list.</summary>
    Friend NotInheritable Class JetAlter
        Private Sub New()
        End Sub

        Private Shared Function Scalar(ByVal cn As SqliteConnection, ByVal sql As String) As Object
            Using c As New SqliteCommand(sql, cn)
                Return c.ExecuteScalar()
            End Using
        End Function

        Private Shared Sub Exec(ByVal cn As SqliteConnection, ByVal sql As String)
            Using c As New SqliteCommand(sql, cn)
                c.ExecuteNonQuery()
            End Using
        End Sub

        Private Shared Function Lit(ByVal s As String) As String
            Return "'" & s.Replace("'", "''") & "'"
        End Function

        Friend Shared Sub AlterColumn(ByVal cn As SqliteConnection, ByVal table As String, ByVal col As String, ByVal colSql As String)
            Rebuild(cn, table, col, colSql)
        End Sub

        Friend Shared Sub DropColumn(ByVal cn As SqliteConnection, ByVal table As String, ByVal col As String)
            Rebuild(cn, table, col, Nothing)
        End Sub

        Private Shared Sub Rebuild(ByVal cn As SqliteConnection, ByVal table As String, ByVal col As String, ByVal newColSql As String)
            Dim createSql As Object = Scalar(cn, "SELECT sql FROM sqlite_master WHERE type='table' AND name=" & Lit(table) & " COLLATE NOCASE")
            If createSql Is Nothing OrElse TypeOf createSql Is DBNull Then
                Throw New SqliteException("no such table: " & table)
            End If
            Dim realName As String = CStr(Scalar(cn, "SELECT name FROM sqlite_master WHERE type='table' AND name=" & Lit(table) & " COLLATE NOCASE"))
            Dim toks As List(Of Tok) = JetSql.Tokenize(CStr(createSql), True).Where(Function(t) t.Kind <> TokKind.Ws).ToList()
            Dim open As Integer = toks.FindIndex(Function(t) t.Kind = TokKind.LParen)
            Dim depth As Integer = 0
            Dim items As New List(Of String)
            Dim cur As New StringBuilder()
            Dim found As Boolean = False
            Dim keptCols As New List(Of String)
            Dim flush = Sub()
                            Dim s As String = cur.ToString().Trim()
                            cur.Clear()
                            If s = "" Then Return
                            Dim it As List(Of Tok) = JetSql.Tokenize(s, True).Where(Function(t) t.Kind <> TokKind.Ws).ToList()
                            Dim name As String = If(it(0).Kind = TokKind.QIdent, it(0).Text.Substring(1, it(0).Text.Length - 2), it(0).Text)
                            If String.Equals(name, col, StringComparison.OrdinalIgnoreCase) Then
                                found = True
                                If newColSql IsNot Nothing Then
                                    items.Add(newColSql)
                                    keptCols.Add(JetSql.QuoteIdent(name))
                                End If
                            Else
                                items.Add(s)
                                If Not it(0).IsWord("CONSTRAINT", "PRIMARY", "UNIQUE", "FOREIGN", "CHECK") Then keptCols.Add(JetSql.QuoteIdent(name))
                            End If
                        End Sub
            For i As Integer = open + 1 To toks.Count - 1
                Dim t As Tok = toks(i)
                If t.Kind = TokKind.LParen Then depth += 1
                If t.Kind = TokKind.RParen Then
                    If depth = 0 Then Exit For
                    depth -= 1
                End If
                If t.Kind = TokKind.Comma AndAlso depth = 0 Then
                    flush()
                Else
                    cur.Append(t.Text).Append(" ")
                End If
            Next
            flush()
            If Not found Then Throw New SqliteException("no such column: " & col)
            Dim indexSql As New List(Of String)
            Using c As New SqliteCommand("SELECT sql FROM sqlite_master WHERE type='index' AND tbl_name=" & Lit(realName) & " AND sql IS NOT NULL", cn)
                Using rd As SqliteDataReader = c.ExecuteReader()
                    While rd.Read()
                        indexSql.Add(rd.GetString(0))
                    End While
                End Using
            End Using
            Dim tmp As String = JetSql.QuoteIdent(realName & "__jet_rebuild")
            Dim colList As String = String.Join(", ", keptCols)
            Exec(cn, "PRAGMA legacy_alter_table=ON")
            Try
                Exec(cn, "CREATE TABLE " & tmp & " (" & String.Join(", ", items) & ")")
                Exec(cn, "INSERT INTO " & tmp & " (" & colList & ") SELECT " & colList & " FROM " & JetSql.QuoteIdent(realName))
                Exec(cn, "DROP TABLE " & JetSql.QuoteIdent(realName))
                Exec(cn, "ALTER TABLE " & tmp & " RENAME TO " & JetSql.QuoteIdent(realName))
                For Each ix As String In indexSql
                    Try
                        Exec(cn, ix)
                    Catch ex As SqliteException
                        ' an index on the dropped column goes with it, as in Jet
                    End Try
                Next
            Finally
                Exec(cn, "PRAGMA legacy_alter_table=OFF")
            End Try
        End Sub
    End Class

End Namespace
