' Part of the System.Data.OleDb stand-in (Jet OLE DB provider over SQLite): the Jet expression functions that
' queries use (IIf, Nz, Format, Mid, Left, Right, Len, Val, CLng, CInt, CDbl, CStr, DateSerial, Year, Month, Day,
' Now, Date, InStr, IsNull, ...), registered with SQLite as J_ functions (JetSql.vb renames the calls).
Option Strict Off
Option Explicit On

Imports System.Globalization
Imports System.Linq
Imports Microsoft.VisualBasic
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend NotInheritable Class JetFunctions
        Private Sub New()
        End Sub

        Private Shared mDone As Boolean

        Friend Shared Sub RegisterAll()
            If mDone Then Return
            mDone = True
            For Each t As Type In GetType(JetFunctions).Assembly.GetTypes()
                If t.IsSubclassOf(GetType(SqliteFunction)) AndAlso t.Namespace = GetType(JetFunctions).Namespace AndAlso
                   t.GetCustomAttributes(GetType(SqliteFunctionAttribute), False).Length > 0 Then
                    SqliteFunction.RegisterFunction(t)
                End If
            Next
        End Sub

        Friend Shared ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture

        Friend Shared Function IsNull(ByVal v As Object) As Boolean
            Return v Is Nothing OrElse TypeOf v Is DBNull
        End Function

        Friend Shared Function Str(ByVal v As Object) As String
            Return JetValues.TextOf(v)
        End Function

        Friend Shared Function Num(ByVal v As Object) As Double
            If TypeOf v Is Long Then Return CDbl(DirectCast(v, Long))
            If TypeOf v Is Double Then Return DirectCast(v, Double)
            Dim s As String = Str(v).Trim()
            Dim d As Double
            If Double.TryParse(s, NumberStyles.Any, Inv, d) Then Return d
            Dim dt As DateTime
            If JetValues.TryParseDate(s, dt) Then Return dt.ToOADate()
            If s = "" Then Return 0
            Throw New InvalidCastException("Data type mismatch in criteria expression.")
        End Function

        Friend Shared Function Truth(ByVal v As Object) As Boolean
            If IsNull(v) Then Return False
            If TypeOf v Is Long Then Return DirectCast(v, Long) <> 0
            If TypeOf v Is Double Then Return DirectCast(v, Double) <> 0
            Dim s As String = Str(v).Trim()
            Dim b As Boolean
            If Boolean.TryParse(s, b) Then Return b
            Dim d As Double
            If Double.TryParse(s, NumberStyles.Any, Inv, d) Then Return d <> 0
            Return False
        End Function

        Friend Shared Function AsDate(ByVal v As Object, ByRef d As DateTime) As Boolean
            If IsNull(v) Then Return False
            If TypeOf v Is Double OrElse TypeOf v Is Long Then
                d = DateTime.FromOADate(CDbl(v))
                Return True
            End If
            Return JetValues.TryParseDate(Str(v), d)
        End Function

        Friend Shared Function Bool(ByVal b As Boolean) As Object
            Return If(b, -1L, 0L)
        End Function

        Friend Shared Function Whole(ByVal d As Double) As Object
            If d = Math.Floor(d) AndAlso Math.Abs(d) < 9.0E+18 Then Return CLng(d)
            Return d
        End Function

        ''' <summary>VB6 / Jet date format codes as .NET custom format codes (m after h is minutes, n is minutes).</summary>
        Friend Shared Function DateFormat(ByVal f As String) As String
            Dim sb As New Text.StringBuilder()
            Dim lastWasHour As Boolean = False
            Dim i As Integer = 0
            While i < f.Length
                Dim c As Char = f(i)
                Dim j As Integer = i
                While j < f.Length AndAlso Char.ToLowerInvariant(f(j)) = Char.ToLowerInvariant(c)
                    j += 1
                End While
                Dim run As String = f.Substring(i, j - i)
                Select Case Char.ToLowerInvariant(c)
                    Case "y"c : sb.Append(If(run.Length <= 2, "yy", "yyyy")) : lastWasHour = False
                    Case "m"c
                        If lastWasHour Then sb.Append(If(run.Length = 1, "%m", "mm")) Else sb.Append(If(run.Length = 1, "%M", If(run.Length = 2, "MM", If(run.Length = 3, "MMM", "MMMM"))))
                        lastWasHour = False
                    Case "n"c : sb.Append(If(run.Length = 1, "%m", "mm")) : lastWasHour = False
                    Case "d"c : sb.Append(If(run.Length = 1, "%d", If(run.Length = 2, "dd", If(run.Length = 3, "ddd", "dddd")))) : lastWasHour = False
                    Case "h"c : sb.Append(If(run.Length = 1, "%H", "HH")) : lastWasHour = True
                    Case "s"c : sb.Append(If(run.Length = 1, "%s", "ss"))
                    Case "/"c : sb.Append(String.Concat(Enumerable.Repeat("\/", run.Length)))
                    Case ":"c : sb.Append(String.Concat(Enumerable.Repeat("\:", run.Length)))
                    Case "\"c
                        If j < f.Length OrElse run.Length > 1 Then sb.Append(run)
                    Case Else
                        If Char.IsLetter(c) Then
                            For Each ch As Char In run
                                sb.Append("\"c).Append(ch)
                            Next
                        ElseIf c = """"c Then
                            Dim k As Integer = f.IndexOf(""""c, i + 1)
                            If k < 0 Then k = f.Length
                            sb.Append("'"c).Append(f.Substring(i + 1, k - i - 1)).Append("'"c)
                            j = k + 1
                        Else
                            sb.Append(run)
                        End If
                End Select
                i = j
            End While
            Return sb.ToString()
        End Function

        Friend Shared Function IsDateFormat(ByVal f As String) As Boolean
            Dim l As String = f.ToLowerInvariant()
            If l = "short date" OrElse l = "long date" OrElse l = "general date" OrElse l = "medium date" OrElse l = "short time" OrElse l = "long time" OrElse l = "medium time" Then Return True
            Return l.IndexOfAny("ymdhns".ToCharArray()) >= 0 AndAlso l.IndexOfAny("0#".ToCharArray()) < 0
        End Function

        Friend Shared Function FormatValue(ByVal v As Object, ByVal f As String) As String
            If IsNull(v) Then Return Nothing
            If String.IsNullOrEmpty(f) Then Return Str(v)
            Dim d As DateTime
            If IsDateFormat(f) Then
                If Not AsDate(v, d) Then Return Str(v)
                Select Case f.ToLowerInvariant()
                    ' The named formats use fixed year/month/day and time patterns under the
                    ' invariant culture, so the output ignores the system's regional settings,
                    ' whereas Jet's named formats follow the Windows regional settings.
                    Case "short date" : Return d.ToString("yyyy\/MM\/dd", Inv)
                    Case "long date" : Return d.ToString("yyyy'年'M'月'd'日'", Inv)
                    Case "medium date" : Return d.ToString("yy\/MM\/dd", Inv)
                    Case "general date" : Return JetValues.DateText(d)
                    Case "short time" : Return d.ToString("HH\:mm", Inv)
                    Case "long time", "medium time" : Return d.ToString("H\:mm\:ss", Inv)
                End Select
                Return d.ToString(DateFormat(f), Inv)
            End If
            Dim x As Double
            Try
                x = Num(v)
            Catch
                Return Str(v)
            End Try
            Try
                Return Strings.Format(x, f)
            Catch
                Return Str(v)
            End Try
        End Function
    End Class

    <SqliteFunction(Name:="J_CAT", Arguments:=-1, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnCat
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim sb As New Text.StringBuilder()
            Dim any As Boolean = False
            For Each a As Object In args
                If JetFunctions.IsNull(a) Then Continue For
                any = True
                sb.Append(JetFunctions.Str(a))
            Next
            If Not any Then Return DBNull.Value
            Return sb.ToString()
        End Function
    End Class

    <SqliteFunction(Name:="J_IIF", Arguments:=3, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnIIf
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Return If(JetFunctions.Truth(args(0)), args(1), args(2))
        End Function
    End Class

    <SqliteFunction(Name:="J_NZ", Arguments:=-1, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnNz
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If Not JetFunctions.IsNull(args(0)) Then Return args(0)
            If args.Length > 1 Then Return args(1)
            Return ""
        End Function
    End Class

    <SqliteFunction(Name:="J_CVAR", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnCVar
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Return args(0)
        End Function
    End Class

    <SqliteFunction(Name:="J_ISNULL", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnIsNull
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Return JetFunctions.Bool(JetFunctions.IsNull(args(0)))
        End Function
    End Class

    <SqliteFunction(Name:="J_FORMAT", Arguments:=-1, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnFormat
        Inherits SqliteFunction
        ''' <summary>
        ''' Only the value and format arguments are read. Any first-day-of-week or
        ''' first-week-of-year argument is ignored, while Jet's Format accepts both.
        ''' </summary>
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim r As String = JetFunctions.FormatValue(args(0), If(args.Length > 1, JetFunctions.Str(args(1)), ""))
            If r Is Nothing Then Return DBNull.Value
            Return r
        End Function
    End Class

    <SqliteFunction(Name:="J_MID", Arguments:=-1, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnMid
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If JetFunctions.IsNull(args(0)) Then Return DBNull.Value
            Dim s As String = JetFunctions.Str(args(0))
            Dim st As Integer = CInt(JetFunctions.Num(args(1)))
            If args.Length > 2 AndAlso Not JetFunctions.IsNull(args(2)) Then Return Strings.Mid(s, st, CInt(JetFunctions.Num(args(2))))
            Return Strings.Mid(s, st)
        End Function
    End Class

    <SqliteFunction(Name:="J_LEFT", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnLeft
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If JetFunctions.IsNull(args(0)) Then Return DBNull.Value
            Return Strings.Left(JetFunctions.Str(args(0)), CInt(JetFunctions.Num(args(1))))
        End Function
    End Class

    <SqliteFunction(Name:="J_RIGHT", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnRight
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If JetFunctions.IsNull(args(0)) Then Return DBNull.Value
            Return Strings.Right(JetFunctions.Str(args(0)), CInt(JetFunctions.Num(args(1))))
        End Function
    End Class

    <SqliteFunction(Name:="J_LEN", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnLen
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If JetFunctions.IsNull(args(0)) Then Return DBNull.Value
            Return CLng(JetFunctions.Str(args(0)).Length)
        End Function
    End Class

    <SqliteFunction(Name:="J_TRIM", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnTrim
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If JetFunctions.IsNull(args(0)) Then Return DBNull.Value
            Return JetFunctions.Str(args(0)).Trim(" "c)
        End Function
    End Class

    <SqliteFunction(Name:="J_LTRIM", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnLTrim
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If JetFunctions.IsNull(args(0)) Then Return DBNull.Value
            Return JetFunctions.Str(args(0)).TrimStart(" "c)
        End Function
    End Class

    <SqliteFunction(Name:="J_RTRIM", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnRTrim
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If JetFunctions.IsNull(args(0)) Then Return DBNull.Value
            Return JetFunctions.Str(args(0)).TrimEnd(" "c)
        End Function
    End Class

    <SqliteFunction(Name:="J_UCASE", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnUCase
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If JetFunctions.IsNull(args(0)) Then Return DBNull.Value
            Return JetFunctions.Str(args(0)).ToUpper()
        End Function
    End Class

    <SqliteFunction(Name:="J_LCASE", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnLCase
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If JetFunctions.IsNull(args(0)) Then Return DBNull.Value
            Return JetFunctions.Str(args(0)).ToLower()
        End Function
    End Class

    <SqliteFunction(Name:="J_VAL", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnVal
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If JetFunctions.IsNull(args(0)) Then Return DBNull.Value
            If TypeOf args(0) Is Long OrElse TypeOf args(0) Is Double Then Return args(0)
            Return Conversion.Val(JetFunctions.Str(args(0)))
        End Function
    End Class

    ''' <summary>J_TOCOLUMN(declared type, text) (JetSql.NumericTexts): a numeric column takes numeric text as the number,
    ''' as Jet converts it (rounded for the whole-number types); any other column takes the text.</summary>
    <SqliteFunction(Name:="J_TOCOLUMN", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnToColumn
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim d As Double
            If Not Double.TryParse(JetFunctions.Str(args(1)), NumberStyles.Float Or NumberStyles.AllowThousands, JetFunctions.Inv, d) Then Return args(1)
            Select Case JetValues.KindOfDeclared(JetFunctions.Str(args(0)))
                Case JetKind.Int32, JetKind.Int16, JetKind.Byte
                    Return CLng(Math.Round(d, MidpointRounding.ToEven))
                Case JetKind.Double, JetKind.Single, JetKind.Decimal
                    Return d
            End Select
            Return args(1)
        End Function
    End Class

    <SqliteFunction(Name:="J_CLNG", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnCLng
        Inherits SqliteFunction
        ''' <summary>
        ''' Text that cannot be converted gives Null here, whereas Jet raises a type-mismatch error
        ''' for CLng.
        ''' </summary>
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If JetFunctions.IsNull(args(0)) Then Return DBNull.Value
            Try
                Return CLng(Math.Round(JetFunctions.Num(args(0)), MidpointRounding.ToEven))
            Catch
                Return DBNull.Value
            End Try
        End Function
    End Class

    <SqliteFunction(Name:="J_CINT", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnCInt
        Inherits SqliteFunction
        ''' <summary>
        ''' CInt rounds to a 64-bit Long with no check against the Integer range. A failed
        ''' conversion gives Null, where Jet raises an overflow or type-mismatch error.
        ''' </summary>
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If JetFunctions.IsNull(args(0)) Then Return DBNull.Value
            Try
                Return CLng(Math.Round(JetFunctions.Num(args(0)), MidpointRounding.ToEven))
            Catch
                Return DBNull.Value
            End Try
        End Function
    End Class

    <SqliteFunction(Name:="J_CDBL", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnCDbl
        Inherits SqliteFunction
        ''' <summary>
        ''' Text that cannot be converted gives Null, whereas Jet raises a type-mismatch error for
        ''' CDbl.
        ''' </summary>
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If JetFunctions.IsNull(args(0)) Then Return DBNull.Value
            Try
                Return JetFunctions.Num(args(0))
            Catch
                Return DBNull.Value
            End Try
        End Function
    End Class

    <SqliteFunction(Name:="J_CCUR", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnCCur
        Inherits SqliteFunction
        ''' <summary>
        ''' The result is a Double rounded to four places rather than a Currency value, and a failed
        ''' conversion gives Null instead of Jet's type-mismatch error.
        ''' </summary>
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If JetFunctions.IsNull(args(0)) Then Return DBNull.Value
            Try
                Return Math.Round(JetFunctions.Num(args(0)), 4, MidpointRounding.ToEven)
            Catch
                Return DBNull.Value
            End Try
        End Function
    End Class

    <SqliteFunction(Name:="J_CSTR", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnCStr
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If JetFunctions.IsNull(args(0)) Then Return DBNull.Value
            Return JetFunctions.Str(args(0))
        End Function
    End Class

    <SqliteFunction(Name:="J_CDATE", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnCDate
        Inherits SqliteFunction
        ''' <summary>
        ''' The date comes back as text from JetValues.DateText rather than as a Jet Date/Time
        ''' value. DateSerial, DateValue, DateAdd, Now and Date do the same.
        ''' </summary>
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim d As DateTime
            If Not JetFunctions.AsDate(args(0), d) Then Return DBNull.Value
            Return JetValues.DateText(d)
        End Function
    End Class

    <SqliteFunction(Name:="J_DATEVALUE", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnDateValue
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim d As DateTime
            If Not JetFunctions.AsDate(args(0), d) Then Return DBNull.Value
            Return JetValues.DateText(d.Date)
        End Function
    End Class

    <SqliteFunction(Name:="J_CBOOL", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnCBool
        Inherits SqliteFunction
        ''' <summary>
        ''' Text that is neither a Boolean word nor a number gives False (0) through Truth, whereas
        ''' Jet's CBool raises a type-mismatch error.
        ''' </summary>
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If JetFunctions.IsNull(args(0)) Then Return DBNull.Value
            Return JetFunctions.Bool(JetFunctions.Truth(args(0)))
        End Function
    End Class

    <SqliteFunction(Name:="J_DATESERIAL", Arguments:=3, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnDateSerial
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If JetFunctions.IsNull(args(0)) OrElse JetFunctions.IsNull(args(1)) OrElse JetFunctions.IsNull(args(2)) Then Return DBNull.Value
            Return JetValues.DateText(DateAndTime.DateSerial(CInt(JetFunctions.Num(args(0))), CInt(JetFunctions.Num(args(1))), CInt(JetFunctions.Num(args(2)))))
        End Function
    End Class

    <SqliteFunction(Name:="J_TIMESERIAL", Arguments:=3, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnTimeSerial
        Inherits SqliteFunction
        ''' <summary>
        ''' The arguments are not checked for Null; going by Num and Strings.Format, a Null part
        ''' counts as zero. The result is "HH:mm:ss" text rather than a Date/Time value.
        ''' </summary>
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim t As DateTime = DateAndTime.TimeSerial(CInt(JetFunctions.Num(args(0))), CInt(JetFunctions.Num(args(1))), CInt(JetFunctions.Num(args(2))))
            Return t.ToString("HH\:mm\:ss", JetFunctions.Inv)
        End Function
    End Class

    Friend MustInherit Class JetFnDatePartBase
        Inherits SqliteFunction
        Protected MustOverride Function Part(ByVal d As DateTime) As Long
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim d As DateTime
            If Not JetFunctions.AsDate(args(0), d) Then Return DBNull.Value
            Return Part(d)
        End Function
    End Class

    <SqliteFunction(Name:="J_YEAR", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnYear
        Inherits JetFnDatePartBase
        Protected Overrides Function Part(ByVal d As DateTime) As Long
            Return d.Year
        End Function
    End Class

    <SqliteFunction(Name:="J_MONTH", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnMonth
        Inherits JetFnDatePartBase
        Protected Overrides Function Part(ByVal d As DateTime) As Long
            Return d.Month
        End Function
    End Class

    <SqliteFunction(Name:="J_DAY", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnDay
        Inherits JetFnDatePartBase
        Protected Overrides Function Part(ByVal d As DateTime) As Long
            Return d.Day
        End Function
    End Class

    <SqliteFunction(Name:="J_HOUR", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnHour
        Inherits JetFnDatePartBase
        Protected Overrides Function Part(ByVal d As DateTime) As Long
            Return d.Hour
        End Function
    End Class

    <SqliteFunction(Name:="J_MINUTE", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnMinute
        Inherits JetFnDatePartBase
        Protected Overrides Function Part(ByVal d As DateTime) As Long
            Return d.Minute
        End Function
    End Class

    <SqliteFunction(Name:="J_SECOND", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnSecond
        Inherits JetFnDatePartBase
        Protected Overrides Function Part(ByVal d As DateTime) As Long
            Return d.Second
        End Function
    End Class

    <SqliteFunction(Name:="J_WEEKDAY", Arguments:=-1, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnWeekday
        Inherits SqliteFunction
        ''' <summary>
        ''' A first-day-of-week argument of 0 is used as a plain number and does not mean the system
        ''' setting. For example, a Sunday with first = 0 gives ((0 + 1 - 0 + 7) Mod 7) + 1 = 2,
        ''' whereas Jet treats 0 as the system's first day of the week.
        ''' </summary>
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim d As DateTime
            If Not JetFunctions.AsDate(args(0), d) Then Return DBNull.Value
            Dim first As Integer = If(args.Length > 1 AndAlso Not JetFunctions.IsNull(args(1)), CInt(JetFunctions.Num(args(1))), 1)
            Return CLng(((CInt(d.DayOfWeek) + 1 - first + 7) Mod 7) + 1)
        End Function
    End Class

    <SqliteFunction(Name:="J_NOW", Arguments:=0, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnNow
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim n As DateTime = DateTime.Now
            Return JetValues.DateText(New DateTime(n.Year, n.Month, n.Day, n.Hour, n.Minute, n.Second))
        End Function
    End Class

    <SqliteFunction(Name:="J_DATE", Arguments:=0, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnDate
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Return JetValues.DateText(DateTime.Today)
        End Function
    End Class

    <SqliteFunction(Name:="J_TIME", Arguments:=0, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnTime
        Inherits SqliteFunction
        ''' <summary>
        ''' The current time is returned as "HH:mm:ss" text rather than as a Date/Time value.
        ''' </summary>
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Return DateTime.Now.ToString("HH\:mm\:ss", JetFunctions.Inv)
        End Function
    End Class

    <SqliteFunction(Name:="J_DATEADD", Arguments:=3, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnDateAdd
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim d As DateTime
            If JetFunctions.IsNull(args(1)) OrElse Not JetFunctions.AsDate(args(2), d) Then Return DBNull.Value
            Return JetValues.DateText(DateAndTime.DateAdd(JetFunctions.Str(args(0)), JetFunctions.Num(args(1)), d))
        End Function
    End Class

    <SqliteFunction(Name:="J_DATEDIFF", Arguments:=-1, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnDateDiff
        Inherits SqliteFunction
        ''' <summary>
        ''' Only the interval and the two dates are read. Jet's optional first-day-of-week and
        ''' first-week-of-year arguments are ignored here and in J_DATEPART.
        ''' </summary>
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim d1, d2 As DateTime
            If Not JetFunctions.AsDate(args(1), d1) OrElse Not JetFunctions.AsDate(args(2), d2) Then Return DBNull.Value
            Return DateAndTime.DateDiff(JetFunctions.Str(args(0)), d1, d2)
        End Function
    End Class

    <SqliteFunction(Name:="J_DATEPART", Arguments:=-1, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnDatePart
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim d As DateTime
            If Not JetFunctions.AsDate(args(1), d) Then Return DBNull.Value
            Return CLng(DateAndTime.DatePart(JetFunctions.Str(args(0)), d))
        End Function
    End Class

    <SqliteFunction(Name:="J_INSTR", Arguments:=-1, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnInStr
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim start As Integer = 1
            Dim a As Integer = 0
            If args.Length >= 3 AndAlso (TypeOf args(0) Is Long OrElse TypeOf args(0) Is Double) Then
                start = CInt(JetFunctions.Num(args(0)))
                a = 1
            End If
            If JetFunctions.IsNull(args(a)) OrElse JetFunctions.IsNull(args(a + 1)) Then Return DBNull.Value
            Dim cmp As CompareMethod = CompareMethod.Text
            If args.Length > a + 2 AndAlso Not JetFunctions.IsNull(args(a + 2)) AndAlso JetFunctions.Num(args(a + 2)) = 0 Then cmp = CompareMethod.Binary
            Return CLng(Strings.InStr(start, JetFunctions.Str(args(a)), JetFunctions.Str(args(a + 1)), cmp))
        End Function
    End Class

    <SqliteFunction(Name:="J_INSTRREV", Arguments:=-1, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnInStrRev
        Inherits SqliteFunction
        ''' <summary>
        ''' The comparison is always textual. A fourth compare argument is ignored, although Jet's
        ''' InStrRev accepts one.
        ''' </summary>
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If JetFunctions.IsNull(args(0)) OrElse JetFunctions.IsNull(args(1)) Then Return DBNull.Value
            Dim start As Integer = If(args.Length > 2, CInt(JetFunctions.Num(args(2))), -1)
            Return CLng(Strings.InStrRev(JetFunctions.Str(args(0)), JetFunctions.Str(args(1)), start, CompareMethod.Text))
        End Function
    End Class

    <SqliteFunction(Name:="J_STRCOMP", Arguments:=-1, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnStrComp
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If JetFunctions.IsNull(args(0)) OrElse JetFunctions.IsNull(args(1)) Then Return DBNull.Value
            Dim cmp As CompareMethod = CompareMethod.Binary
            If args.Length > 2 AndAlso Not JetFunctions.IsNull(args(2)) AndAlso JetFunctions.Num(args(2)) <> 0 Then cmp = CompareMethod.Text
            Return CLng(Strings.StrComp(JetFunctions.Str(args(0)), JetFunctions.Str(args(1)), cmp))
        End Function
    End Class

    <SqliteFunction(Name:="J_SPACE", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnSpace
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If JetFunctions.IsNull(args(0)) Then Return DBNull.Value
            Return New String(" "c, Math.Max(0, CInt(JetFunctions.Num(args(0)))))
        End Function
    End Class

    <SqliteFunction(Name:="J_STRING", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnString
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If JetFunctions.IsNull(args(0)) OrElse JetFunctions.IsNull(args(1)) Then Return DBNull.Value
            Dim c As Char
            If TypeOf args(1) Is Long Then c = ChrW(CInt(args(1))) Else c = JetFunctions.Str(args(1))(0)
            Return New String(c, Math.Max(0, CInt(JetFunctions.Num(args(0)))))
        End Function
    End Class

    <SqliteFunction(Name:="J_CHR", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnChr
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If JetFunctions.IsNull(args(0)) Then Return DBNull.Value
            Return ChrW(CInt(JetFunctions.Num(args(0)))).ToString()
        End Function
    End Class

    <SqliteFunction(Name:="J_ASC", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnAsc
        Inherits SqliteFunction
        ''' <summary>
        ''' Empty text or Null gives Null, whereas VBA's Asc raises an error for an empty string.
        ''' </summary>
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim s As String = JetFunctions.Str(args(0))
            If String.IsNullOrEmpty(s) Then Return DBNull.Value
            Return CLng(AscW(s(0)))
        End Function
    End Class

    <SqliteFunction(Name:="J_STR", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnStr
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If JetFunctions.IsNull(args(0)) Then Return DBNull.Value
            Dim x As Double = JetFunctions.Num(args(0))
            Return If(x >= 0, " ", "") & JetFunctions.Str(JetFunctions.Whole(x))
        End Function
    End Class

    <SqliteFunction(Name:="J_INT", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnInt
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If JetFunctions.IsNull(args(0)) Then Return DBNull.Value
            Return JetFunctions.Whole(Math.Floor(JetFunctions.Num(args(0))))
        End Function
    End Class

    <SqliteFunction(Name:="J_FIX", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnFix
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If JetFunctions.IsNull(args(0)) Then Return DBNull.Value
            Return JetFunctions.Whole(Math.Truncate(JetFunctions.Num(args(0))))
        End Function
    End Class

    <SqliteFunction(Name:="J_ROUND", Arguments:=-1, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnRound
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If JetFunctions.IsNull(args(0)) Then Return DBNull.Value
            Dim digits As Integer = If(args.Length > 1 AndAlso Not JetFunctions.IsNull(args(1)), CInt(JetFunctions.Num(args(1))), 0)
            Dim r As Double = Math.Round(JetFunctions.Num(args(0)), digits, MidpointRounding.ToEven)
            If digits = 0 Then Return JetFunctions.Whole(r)
            Return r
        End Function
    End Class

    <SqliteFunction(Name:="J_SGN", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnSgn
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If JetFunctions.IsNull(args(0)) Then Return DBNull.Value
            Return CLng(Math.Sign(JetFunctions.Num(args(0))))
        End Function
    End Class

    <SqliteFunction(Name:="J_SQR", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnSqr
        Inherits SqliteFunction
        ''' <summary>
        ''' A negative argument gives NaN from Math.Sqrt, whereas Jet's Sqr raises an
        ''' invalid-procedure-call error.
        ''' </summary>
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If JetFunctions.IsNull(args(0)) Then Return DBNull.Value
            Return Math.Sqrt(JetFunctions.Num(args(0)))
        End Function
    End Class

    <SqliteFunction(Name:="J_ISNUMERIC", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnIsNumeric
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If JetFunctions.IsNull(args(0)) Then Return 0L
            Return JetFunctions.Bool(Information.IsNumeric(JetFunctions.Str(args(0))))
        End Function
    End Class

    <SqliteFunction(Name:="J_ISDATE", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnIsDate
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim d As DateTime
            If TypeOf args(0) Is Long OrElse TypeOf args(0) Is Double Then Return 0L
            Return JetFunctions.Bool(JetFunctions.AsDate(args(0), d))
        End Function
    End Class

    <SqliteFunction(Name:="J_SWITCH", Arguments:=-1, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnSwitch
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            For i As Integer = 0 To args.Length - 2 Step 2
                If JetFunctions.Truth(args(i)) Then Return args(i + 1)
            Next
            Return DBNull.Value
        End Function
    End Class

    <SqliteFunction(Name:="J_CHOOSE", Arguments:=-1, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnChoose
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If JetFunctions.IsNull(args(0)) Then Return DBNull.Value
            Dim i As Integer = CInt(Math.Floor(JetFunctions.Num(args(0))))
            If i < 1 OrElse i >= args.Length Then Return DBNull.Value
            Return args(i)
        End Function
    End Class

    <SqliteFunction(Name:="J_STRCONV", Arguments:=-1, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnStrConv
        Inherits SqliteFunction
        ''' <summary>
        ''' The locale ID is fixed at 1041 and a third argument from the query is ignored. A
        ''' conversion that fails returns the text unchanged instead of raising an error.
        ''' </summary>
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If JetFunctions.IsNull(args(0)) Then Return DBNull.Value
            Dim s As String = JetFunctions.Str(args(0))
            Try
                Return Strings.StrConv(s, CType(CInt(JetFunctions.Num(args(1))), VbStrConv), 1041)
            Catch
                Return s
            End Try
        End Function
    End Class

    <SqliteFunction(Name:="J_REPLACE", Arguments:=-1, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnReplace
        Inherits SqliteFunction
        ''' <summary>
        ''' Only the expression, find and replace arguments are read. Jet's start, count and compare
        ''' arguments are ignored, so the whole string is always replaced with a textual comparison.
        ''' </summary>
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If JetFunctions.IsNull(args(0)) Then Return DBNull.Value
            Dim r As String = Strings.Replace(JetFunctions.Str(args(0)), JetFunctions.Str(args(1)), If(JetFunctions.Str(args(2)), ""), 1, -1, CompareMethod.Text)
            Return If(r, "")
        End Function
    End Class

    <SqliteFunction(Name:="J_HEX", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnHex
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If JetFunctions.IsNull(args(0)) Then Return DBNull.Value
            Return Conversion.Hex(CLng(JetFunctions.Num(args(0))))
        End Function
    End Class

    <SqliteFunction(Name:="J_STRREVERSE", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetFnStrReverse
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If JetFunctions.IsNull(args(0)) Then Return DBNull.Value
            Return Strings.StrReverse(JetFunctions.Str(args(0)))
        End Function
    End Class

    <SqliteFunction(Name:="J_FIRST", Arguments:=1, FuncType:=FunctionType.Aggregate)>
    Friend Class JetFnFirst
        Inherits SqliteFunction
        Public Overrides Sub [Step](ByVal args() As Object, ByVal stepNumber As Integer, ByRef contextData As Object)
            If stepNumber = 1 Then contextData = New Object() {args(0)}
        End Sub
        Public Overrides Function Final(ByVal contextData As Object) As Object
            If contextData Is Nothing Then Return DBNull.Value
            Return DirectCast(contextData, Object())(0)
        End Function
    End Class

    <SqliteFunction(Name:="J_LAST", Arguments:=1, FuncType:=FunctionType.Aggregate)>
    Friend Class JetFnLast
        Inherits SqliteFunction
        Public Overrides Sub [Step](ByVal args() As Object, ByVal stepNumber As Integer, ByRef contextData As Object)
            contextData = New Object() {args(0)}
        End Sub
        Public Overrides Function Final(ByVal contextData As Object) As Object
            If contextData Is Nothing Then Return DBNull.Value
            Return DirectCast(contextData, Object())(0)
        End Function
    End Class

End Namespace
