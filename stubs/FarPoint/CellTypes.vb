' Stand-in for FarPoint Spread for Windows Forms: the cell types (FarPoint.Win.Spread.CellType),
' the header renderer and the line border (FarPoint.Win.LineBorder), as the forms call them.
' A cell type formats a value into the cell's text, parses typed text back into a value,
' and says which editor the grid opens. Called members only.
Imports System.Drawing
Imports System.Drawing.Drawing2D

Namespace Global.FarPoint.Win

    ''' <summary>A border drawn on chosen sides of a cell, row or column.</summary>
    Public Class LineBorder
        Public Sub New(ByVal color As Color)
            Me.New(color, 1, True, True, True, True)
        End Sub
        Public Sub New(ByVal color As Color, ByVal thickness As Integer)
            Me.New(color, thickness, True, True, True, True)
        End Sub
        Public Sub New(ByVal color As Color, ByVal thickness As Integer, ByVal left As Boolean, ByVal top As Boolean, ByVal right As Boolean, ByVal bottom As Boolean)
            Me.Color = color : Me.Thickness = thickness
            Me.Left = left : Me.Top = top : Me.Right = right : Me.Bottom = bottom
        End Sub
        Friend Property Color As Color
        Friend Property Thickness As Integer
        Friend Property Left As Boolean
        Friend Property Top As Boolean
        Friend Property Right As Boolean
        Friend Property Bottom As Boolean

        Friend Sub Draw(ByVal g As Graphics, ByVal r As Rectangle)
            Using p As New Pen(Color, Math.Max(1, Thickness))
                If Left Then g.DrawLine(p, r.Left, r.Top, r.Left, r.Bottom - 1)
                If Top Then g.DrawLine(p, r.Left, r.Top, r.Right - 1, r.Top)
                If Right Then g.DrawLine(p, r.Right - 1, r.Top, r.Right - 1, r.Bottom - 1)
                If Bottom Then g.DrawLine(p, r.Left, r.Bottom - 1, r.Right - 1, r.Bottom - 1)
            End Using
        End Sub
    End Class

    Public Enum ButtonTextAlign
        TextBottomPictTop = 0
        TextTopPictBottom = 1
        TextLeftPictRight = 2
        TextRightPictLeft = 3
    End Enum

End Namespace

Namespace Global.FarPoint.Win.Spread.CellType

    Public Interface ICellType
    End Interface

    Public Enum LeadingZero
        No = 0
        Yes = 1
        UseRegional = 2
    End Enum

    Public Enum CharacterSet
        Ascii = 0
        Alpha = 1
        AlphaNumeric = 2
        Numeric = 3
        AllIme = 4
        KanaSet = 5
    End Enum

    Public Enum DateTimeFormat
        ShortDate = 0
        LongDate = 1
        TimeOnly = 2
        ShortDateWithTime = 3
        UserDefined = 4
    End Enum

    ''' <summary>What all cell types share: formatting, parsing and the editor kind.</summary>
    Public MustInherit Class CellTypeBase
        Implements ICellType

        Public Property [ReadOnly] As Boolean
        Public Property WordWrap As Boolean
        ''' <summary>Shown only, never edited.</summary>
        Public Property [Static] As Boolean
        Public Property DropDownButton As Boolean

        ''' <summary>The cell's text for a value.</summary>
        Friend Overridable Function Format(ByVal value As Object) As String
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return ""
            Return value.ToString()
        End Function

        ''' <summary>The value for text typed into the cell.</summary>
        Friend Overridable Function Parse(ByVal text As String) As Object
            If text Is Nothing OrElse text = "" Then Return Nothing
            Return text
        End Function

        Friend Shared Function FormatValue(ByVal ct As ICellType, ByVal value As Object) As String
            Dim b As CellTypeBase = TryCast(ct, CellTypeBase)
            If b IsNot Nothing Then Return b.Format(value)
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return ""
            Return value.ToString()
        End Function

        Friend Shared Function ParseText(ByVal ct As ICellType, ByVal text As String) As Object
            Dim b As CellTypeBase = TryCast(ct, CellTypeBase)
            If b IsNot Nothing Then Return b.Parse(text)
            If text Is Nothing OrElse text = "" Then Return Nothing
            Return text
        End Function
    End Class

    Public Class GeneralCellType
        Inherits CellTypeBase
    End Class

    Public Class TextCellType
        Inherits CellTypeBase
        Public Property MaxLength As Integer = 255
        Public Property Multiline As Boolean
        Public Property ScrollBars As System.Windows.Forms.ScrollBars
        Public Property CharacterSet As CharacterSet = CharacterSet.Ascii
        Public Property ImeMode As System.Windows.Forms.ImeMode = System.Windows.Forms.ImeMode.NoControl
    End Class

    Public Class NumberCellType
        Inherits CellTypeBase
        Public Property DecimalPlaces As Integer = 2
        Public Property ShowSeparator As Boolean
        Public Property Separator As String = ","
        Public Property DecimalSeparator As String = "."
        Public Property FixedPoint As Boolean = True
        ''' <summary>Shown in an empty cell.</summary>
        Public Property NullDisplay As String
        Public Property LeadingZero As LeadingZero = LeadingZero.Yes
        Public Property MinimumValue As Double = -99999999999999.0
        Public Property MaximumValue As Double = 99999999999999.0
        Public Property NegativeRed As Boolean
        Public Property SpinButton As Boolean
        Public Property CharacterSet As CharacterSet

        Friend Overridable Function Prefix() As String
            Return ""
        End Function

        Friend Overrides Function Format(ByVal value As Object) As String
            ' An empty value gives an empty string here, and NullDisplay is never shown, unlike
            ' FarPoint, where an empty number cell shows its NullDisplay text.
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return ""
            If TypeOf value Is String AndAlso CStr(value).Trim() = "" Then Return ""
            If Not IsNumeric(value) Then Return value.ToString()
            Dim d As Decimal = CDec(value)
            Dim places As Integer = Math.Max(0, DecimalPlaces)
            Dim f As String = If(ShowSeparator, "#,##0", "0")
            If places > 0 Then f &= "." & New String("0"c, places)
            Dim s As String = Math.Abs(Math.Round(d, places, MidpointRounding.AwayFromZero)).ToString(f, Globalization.CultureInfo.InvariantCulture)
            If ShowSeparator AndAlso Separator <> "," Then s = s.Replace(",", Separator)
            If LeadingZero = LeadingZero.No AndAlso s.StartsWith("0.") Then s = s.Substring(1)
            s = Prefix() & s
            If d < 0 AndAlso Math.Round(d, places, MidpointRounding.AwayFromZero) <> 0 Then s = "-" & s
            Return s
        End Function

        Friend Overrides Function Parse(ByVal text As String) As Object
            If text Is Nothing Then Return Nothing
            Dim t As String = text.Replace(",", "").Trim()
            If Prefix() <> "" Then t = t.Replace(Prefix(), "").Replace("\", "").Replace("¥", "").Trim()
            If t = "" Then Return Nothing
            Dim d As Double
            If Double.TryParse(t, Globalization.NumberStyles.Any, Globalization.CultureInfo.InvariantCulture, d) Then
                If d < MinimumValue Then d = MinimumValue
                If d > MaximumValue Then d = MaximumValue
                Return Math.Round(d, Math.Max(0, DecimalPlaces), MidpointRounding.AwayFromZero)
            End If
            Return Nothing
        End Function
    End Class

    Public Class CurrencyCellType
        Inherits NumberCellType
        Public Sub New()
            DecimalPlaces = 0 : ShowSeparator = True
        End Sub
        ''' <summary>
        ''' The prefix is always ¥ in this stub, whatever the culture, unlike FarPoint, where the
        ''' currency symbol comes from the cell type's currency settings or the regional settings.
        ''' </summary>
        Friend Overrides Function Prefix() As String
            Return "¥"
        End Function
    End Class

    Public Class DateTimeCellType
        Inherits CellTypeBase
        Public Property DateTimeFormat As DateTimeFormat = DateTimeFormat.ShortDate
        Public Property SpinButton As Boolean
        Private _calendarFormat As String

        Public Sub SetCalendarFormat(ByVal format As String)
            _calendarFormat = format
        End Sub

        Private Function Pattern() As String
            Select Case DateTimeFormat
                Case DateTimeFormat.LongDate : Return "yyyy年M月d日"
                Case DateTimeFormat.TimeOnly : Return "H:mm:ss"
                Case DateTimeFormat.ShortDateWithTime : Return "yyyy/MM/dd H:mm"
                Case Else : Return "yyyy/MM/dd"
            End Select
        End Function

        Friend Overrides Function Format(ByVal value As Object) As String
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return ""
            If TypeOf value Is Date Then Return CDate(value).ToString(Pattern())
            If IsDate(value) Then Return CDate(value).ToString(Pattern())
            Return value.ToString()
        End Function

        Friend Overrides Function Parse(ByVal text As String) As Object
            If text Is Nothing OrElse text.Trim() = "" Then Return Nothing
            If IsDate(text) Then Return CDate(text)
            Return Nothing
        End Function
    End Class

    Public Class CheckBoxCellType
        Inherits CellTypeBase
        Public Property Caption As String = ""
        Public Property TextAlign As FarPoint.Win.ButtonTextAlign = FarPoint.Win.ButtonTextAlign.TextRightPictLeft

        Friend Shared Function IsChecked(ByVal value As Object) As Boolean
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return False
            If TypeOf value Is Boolean Then Return CBool(value)
            If IsNumeric(value) Then Return CDbl(value) <> 0
            Dim s As String = value.ToString().ToLowerInvariant()
            Return s = "true"
        End Function

        Friend Overrides Function Format(ByVal value As Object) As String
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return ""
            Return If(IsChecked(value), "True", "False")
        End Function

        Friend Overrides Function Parse(ByVal text As String) As Object
            If text Is Nothing OrElse text = "" Then Return Nothing
            Return IsChecked(text)
        End Function
    End Class

    Public Class ButtonCellType
        Inherits CellTypeBase
        Public Property Text As String = ""
        Public Property TextDown As String
        Public Property Picture As Image
        Public Property TextAlign As FarPoint.Win.ButtonTextAlign = FarPoint.Win.ButtonTextAlign.TextBottomPictTop
        Public Property TextColor As Color = Color.Empty
    End Class

    Public Class ComboBoxCellType
        Inherits CellTypeBase
        Public Property Items As String() = New String() {}
        Public Property Editable As Boolean
        Public Property MaxDrop As Integer = 8
        Public Property MaxLength As Integer
        Public Property CharacterSet As CharacterSet

    End Class

    ''' <summary>Paints a header cell with a gradient (the forms use it for column and row headers).</summary>
    Public Class GradientHeaderRenderer
        Public Sub New(ByVal darkColor As Color, ByVal lightColor As Color, ByVal color1 As Color, ByVal color2 As Color, ByVal mode As LinearGradientMode)
            Me.DarkColor = darkColor : Me.LightColor = lightColor
            Me.Color1 = color1 : Me.Color2 = color2 : Me.GradientMode = mode
        End Sub
        Friend Property DarkColor As Color
        Friend Property LightColor As Color
        Friend Property Color1 As Color
        Friend Property Color2 As Color
        Friend Property GradientMode As LinearGradientMode

        Friend Sub PaintBack(ByVal g As Graphics, ByVal r As Rectangle)
            If r.Width <= 0 OrElse r.Height <= 0 Then Return
            Using b As New LinearGradientBrush(r, Color1, Color2, GradientMode)
                g.FillRectangle(b, r)
            End Using
            Using p As New Pen(DarkColor)
                g.DrawLine(p, r.Right - 1, r.Top, r.Right - 1, r.Bottom - 1)
                g.DrawLine(p, r.Left, r.Bottom - 1, r.Right - 1, r.Bottom - 1)
            End Using
            Using p As New Pen(LightColor)
                g.DrawLine(p, r.Left, r.Top, r.Right - 2, r.Top)
                g.DrawLine(p, r.Left, r.Top, r.Left, r.Bottom - 2)
            End Using
        End Sub
    End Class

End Namespace
