' Stand-in for DataDynamics ActiveReports 3 (ActiveReports for .NET 3.0): the report controls
' (Label, TextBox, Line, Shape, Picture, RichTextBox, Barcode, ReportInfo), their Border and the
' enums the report designers set, plus DDCssLib.StyleSheetRule. Called members only.
' Units are inches, as in the designers. A control turns itself into draw items for a page.
Imports Microsoft.VisualBasic
Imports System
Imports System.Collections.Generic
Imports System.Drawing

Namespace Global.DDCssLib
    Public Class StyleSheetRule
        Public Sub New(ByVal style As String, ByVal name As String, Optional ByVal parent As String = "")
            Me.Style = style : Me.Name = name
        End Sub
        Public Property Style As String
        Public Property Name As String
    End Class
End Namespace

Namespace Global.DataDynamics.ActiveReports

    Public Enum BorderLineStyle
        None = 0
        Solid = 1
        Dash = 2
        Dot = 3
        DashDot = 4
        DashDotDot = 5
        [Double] = 6
        ThickSolid = 7
        ThickDash = 8
        ThickDot = 9
        ThickDashDot = 10
        ThickDashDotDot = 11
        ThickDouble = 12
    End Enum
    Public Enum LineStyle
        Solid = 0
        Dash = 1
        Dot = 2
        DashDot = 3
        DashDotDot = 4
        Transparent = 5
    End Enum
    Public Enum TextAlignment
        Left = 0
        Right = 1
        Center = 2
        Justify = 3
    End Enum
    Public Enum BarCodeCaptionPosition
        None = 0
        Above = 1
        Below = 2
    End Enum
    Public Enum BarCodeStyle
        None = 0
        Code39 = 2
        EAN_13 = 6
    End Enum
    Public Enum NewPage
        None = 0
        Before = 1
        After = 2
        BeforeAfter = 3
    End Enum
    Public Enum SizeModes
        Clip = 0
        Stretch = 1
        Zoom = 2
    End Enum
    Public Enum ShapeType
        Rectangle = 0
        RoundRect = 1
        Ellipse = 2
    End Enum
    Public Enum SummaryType
        None = 0
        GrandTotal = 1
        PageTotal = 2
        SubTotal = 3
        PageCount = 4
        GroupSum = 3
    End Enum
    Public Enum SummaryRunning
        None = 0
        Group = 1
        All = 2
    End Enum
    Public Enum SummaryFunc
        Sum = 0
        Avg = 1
        Count = 2
        Min = 3
        Max = 4
    End Enum

    ''' <summary>罫線（上下左右の色と線種）</summary>
    Public Class Border
        Public Property BottomColor As Color = Color.Black
        Public Property BottomStyle As BorderLineStyle
        Public Property LeftColor As Color = Color.Black
        Public Property LeftStyle As BorderLineStyle
        Public Property RightColor As Color = Color.Black
        Public Property RightStyle As BorderLineStyle
        Public Property TopColor As Color = Color.Black
        Public Property TopStyle As BorderLineStyle
    End Class

    ''' <summary>帳票コントロールの基底</summary>
    Public Class ARControl
        Implements System.ComponentModel.ISupportInitialize

        Public Property Name As String = ""
        Private m_Left, m_Top, m_Width, m_Height As Single
        Public Overridable Property Left As Single
            Get
                Return m_Left
            End Get
            Set(ByVal value As Single)
                m_Left = value
            End Set
        End Property
        Public Overridable Property Top As Single
            Get
                Return m_Top
            End Get
            Set(ByVal value As Single)
                m_Top = value
            End Set
        End Property
        Public Overridable Property Width As Single
            Get
                Return m_Width
            End Get
            Set(ByVal value As Single)
                m_Width = value
            End Set
        End Property
        Public Overridable Property Height As Single
            Get
                Return m_Height
            End Get
            Set(ByVal value As Single)
                m_Height = value
            End Set
        End Property
        Public Property Visible As Boolean = True
        Public Property Tag As Object
        Public Property HyperLink As String
        Public Property Border As New Border
        Public Property BackColor As Color = Color.Transparent
        Public Property DataField As String = ""
        Public Property Parent As Object

        Public Property Location As PointF
            Get
                Return New PointF(Left, Top)
            End Get
            Set(ByVal value As PointF)
                Left = value.X : Top = value.Y
            End Set
        End Property

        Public Property Size As SizeF
            Get
                Return New SizeF(Width, Height)
            End Get
            Set(ByVal value As SizeF)
                Width = value.Width : Height = value.Height
            End Set
        End Property

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        ''' <summary>データ項目の値を受け取る（DataField 連結）</summary>
        Friend Overridable Sub SetBoundValue(ByVal v As Object)
        End Sub

        ''' <summary>印刷時に伸びる高さ（CanGrow）</summary>
        Friend Overridable Function GrownHeight(ByVal g As Graphics) As Single
            Return Height
        End Function

        ''' <summary>ページへの描画項目を作る</summary>
        Friend Overridable Sub Render(ByVal page As DataDynamics.ActiveReports.Document.Page, ByVal x As Single, ByVal y As Single, ByVal h As Single)
            RenderBorder(page, x, y, h)
        End Sub

        Friend Sub RenderBorder(ByVal page As DataDynamics.ActiveReports.Document.Page, ByVal x As Single, ByVal y As Single, ByVal h As Single)
            Dim fill As Color = BackFill()
            If fill.A <> 0 Then page.AddRect(x, y, Width, h, Color.Empty, 0, fill, ShapeType.Rectangle)
            Dim b As Border = Border
            If b Is Nothing Then Return
            If b.TopStyle <> BorderLineStyle.None Then page.AddLine(x, y, x + Width, y, b.TopColor, BorderWeight(b.TopStyle))
            If b.BottomStyle <> BorderLineStyle.None Then page.AddLine(x, y + h, x + Width, y + h, b.BottomColor, BorderWeight(b.BottomStyle))
            If b.LeftStyle <> BorderLineStyle.None Then page.AddLine(x, y, x, y + h, b.LeftColor, BorderWeight(b.LeftStyle))
            If b.RightStyle <> BorderLineStyle.None Then page.AddLine(x + Width, y, x + Width, y + h, b.RightColor, BorderWeight(b.RightStyle))
        End Sub

        ''' <summary>背景色（文字コントロールは Style の background-color も見る）</summary>
        Friend Overridable Function BackFill() As Color
            Return BackColor
        End Function

        ''' <summary>
        ''' In this stub, dash, dot and double border styles all become one plain line, 2 wide for
        ''' the Thick styles and 1 otherwise. ActiveReports draws the dash, dot and double patterns
        ''' themselves.
        ''' </summary>
        Private Shared Function BorderWeight(ByVal s As BorderLineStyle) As Single
            If s >= BorderLineStyle.ThickSolid Then Return 2.0!
            Return 1.0!
        End Function
    End Class

    ''' <summary>文字を持つコントロールの共通部分（Style 文字列から書式を読む）</summary>
    Public Class ARTextControl
        Inherits ARControl

        Private m_Style As String = ""
        Private m_Font As Font

        Public Overridable Property Text As String = ""
        Public Property MultiLine As Boolean = True
        Public Property CanGrow As Boolean = True
        Public Property ForeColor As Color = Color.Black

        Public Property Style As String
            Get
                Return m_Style
            End Get
            Set(ByVal value As String)
                m_Style = If(value, "")
                m_Font = Nothing
            End Set
        End Property

        Public Property Font As Font
            Get
                If m_Font Is Nothing Then m_Font = StyleParser.FontOf(m_Style)
                Return m_Font
            End Get
            Set(ByVal value As Font)
                m_Font = value
            End Set
        End Property

        Public Property Alignment As TextAlignment
            Get
                Select Case StyleParser.Value(m_Style, "text-align").ToLower()
                    Case "right" : Return TextAlignment.Right
                    Case "center" : Return TextAlignment.Center
                    Case "justify" : Return TextAlignment.Justify
                    Case Else : Return TextAlignment.Left
                End Select
            End Get
            Set(ByVal value As TextAlignment)
                Dim f As Font = m_Font
                m_Style = StyleParser.SetValue(m_Style, "text-align", value.ToString().ToLower())
                m_Font = f
            End Set
        End Property

        Friend Overrides Function BackFill() As Color
            If BackColor.A <> 0 Then Return BackColor
            Return StyleParser.ColorOf(StyleParser.Value(m_Style, "background-color"), Color.Transparent)
        End Function

        ''' <summary>描画する文字（ReportInfo などが差し替える）</summary>
        Friend Overridable Function DisplayText() As String
            Return If(Text, "")
        End Function

        Friend Overrides Function GrownHeight(ByVal g As Graphics) As Single
            If Not CanGrow OrElse g Is Nothing Then Return Height
            Dim t As String = DisplayText()
            If t = "" Then Return Height
            Dim sz As SizeF = g.MeasureString(t, Font, New SizeF(If(MultiLine, Math.Max(1.0!, Width * 100.0!), 100000.0!), 100000.0!))
            Return Math.Max(Height, sz.Height * 1.06! / 100.0!)
        End Function

        Friend Overrides Sub Render(ByVal page As DataDynamics.ActiveReports.Document.Page, ByVal x As Single, ByVal y As Single, ByVal h As Single)
            RenderBorder(page, x, y, h)
            Dim t As String = DisplayText()
            If t <> "" Then
                Dim c As Color = StyleParser.ColorOf(StyleParser.Value(m_Style, "color"), ForeColor)
                page.AddText(t, x, y, Width, h, Font, c, Alignment, StyleParser.Value(m_Style, "vertical-align"), MultiLine)
            End If
        End Sub
    End Class

    Public Class Label
        Inherits ARTextControl
        Public Sub New()
            CanGrow = False
        End Sub
        Public Property RightToLeft As Boolean
        Public Property Value As Object
            Get
                Return Text
            End Get
            Set(ByVal value As Object)
                Text = If(value Is Nothing OrElse TypeOf value Is DBNull, "", value.ToString())
            End Set
        End Property
        Friend Overrides Sub SetBoundValue(ByVal v As Object)
            Value = v
        End Sub
    End Class

    Public Class TextBox
        Inherits ARTextControl

        Private m_Value As Object
        Private m_Text As String = ""
        Public Property OutputFormat As String = ""

        ''' <summary>文字（設定すると Value はこの文字になる）</summary>
        Public Overrides Property Text As String
            Get
                Return m_Text
            End Get
            Set(ByVal value As String)
                m_Text = value
                m_Value = Nothing
            End Set
        End Property
        Public Property SummaryType As SummaryType
        Public Property SummaryGroup As String = ""
        Public Property SummaryRunning As SummaryRunning
        Public Property SummaryFunc As SummaryFunc

        ''' <summary>値（設定すると Text も書式付きで変わる）</summary>
        Public Property Value As Object
            Get
                If m_Value Is Nothing Then Return Text
                Return m_Value
            End Get
            Set(ByVal value As Object)
                m_Text = FormatValue(value)
                m_Value = value
            End Set
        End Property

        Friend Function FormatValue(ByVal v As Object) As String
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return ""
            If OutputFormat <> "" AndAlso Not TypeOf v Is String Then
                Try
                    Return Microsoft.VisualBasic.Strings.Format(v, OutputFormat)
                Catch
                End Try
            End If
            Return Microsoft.VisualBasic.CompilerServices.Conversions.ToString(v)
        End Function

        Friend Overrides Sub SetBoundValue(ByVal v As Object)
            Value = v
        End Sub
    End Class

    Public Class ReportInfo
        Inherits ARTextControl
        Public Property FormatString As String = "{PageNumber}"

        Friend Overrides Function DisplayText() As String
            Return FormatString
        End Function

        Friend Overrides Sub Render(ByVal page As DataDynamics.ActiveReports.Document.Page, ByVal x As Single, ByVal y As Single, ByVal h As Single)
            RenderBorder(page, x, y, h)
            ' ページ番号は全ページが揃ってから埋める（Document.ResolvePageNumbers）
            page.AddText(If(FormatString, ""), x, y, Width, h, Font, StyleParser.ColorOf(StyleParser.Value(Style, "color"), ForeColor), Alignment, StyleParser.Value(Style, "vertical-align"), MultiLine).IsPageInfo = True
        End Sub
    End Class

    Public Class RichTextBox
        Inherits ARTextControl

        Private m_Rtf As String = ""
        Public Property AutoReplaceFields As Boolean
        Public Property SelectionStart As Integer
        Public Property SelectionLength As Integer
        Public Property SelectionAlignment As TextAlignment

        Public Property SelectionFont As Font
            Get
                Return Font
            End Get
            Set(ByVal value As Font)
                ' 選択範囲の書式：この代替では全体の書式とする
                Font = value
            End Set
        End Property

        Public Property RTF As String
            Get
                Return m_Rtf
            End Get
            Set(ByVal value As String)
                m_Rtf = If(value, "")
                ' In this stub only the plain text of the RTF is kept, and its fonts, colours and
                ' paragraph layout are dropped. ActiveReports renders the formatted RTF.
                Text = RtfText.PlainText(m_Rtf)
            End Set
        End Property

        ''' <summary>[項目名] をデータ項目の値で置き換えた文字</summary>
        Friend Fields As FieldCollection
        Friend Overrides Function DisplayText() As String
            Dim t As String = If(Text, "")
            If AutoReplaceFields AndAlso Fields IsNot Nothing Then
                For Each f As Field In Fields
                    t = t.Replace("[" & f.Name & "]", Microsoft.VisualBasic.CompilerServices.Conversions.ToString(If(TypeOf f.Value Is DBNull, "", f.Value)))
                Next
            End If
            Return t
        End Function
    End Class

    Public Class Barcode
        Inherits ARTextControl
        Public Shadows Property Style As BarCodeStyle = BarCodeStyle.Code39
        Public Property CaptionPosition As BarCodeCaptionPosition
        ''' <summary>
        ''' In this stub CheckSumEnabled only stores a value, and Code39 below adds no check
        ''' character. ActiveReports appends the modulo-43 check character when it is true.
        ''' </summary>
        Public Property CheckSumEnabled As Boolean

        Friend Overrides Sub SetBoundValue(ByVal v As Object)
            Text = If(v Is Nothing OrElse TypeOf v Is DBNull, "", v.ToString())
        End Sub

        Friend Overrides Function GrownHeight(ByVal g As Graphics) As Single
            Return Height
        End Function

        Friend Overrides Sub Render(ByVal page As DataDynamics.ActiveReports.Document.Page, ByVal x As Single, ByVal y As Single, ByVal h As Single)
            RenderBorder(page, x, y, h)
            Dim t As String = If(Text, "")
            If t = "" Then Return
            Dim caption As String = t
            Dim mods As String = If(Style = BarCodeStyle.EAN_13, Ean13(t, caption), Code39(t))
            Dim capH As Single = If(CaptionPosition = BarCodeCaptionPosition.None, 0.0!, Math.Min(h / 3, Font.GetHeight() / 72.0! * 1.1!))
            Dim barTop As Single = If(CaptionPosition = BarCodeCaptionPosition.Above, y + capH, y)
            If mods <> "" Then
                Dim w As Single = Width / (mods.Length + 10)  ' 左右に 5 モジュールずつの余白
                Dim i As Integer = 0
                While i < mods.Length
                    If mods(i) = "1"c Then
                        Dim k As Integer = i
                        While k < mods.Length AndAlso mods(k) = "1"c : k += 1 : End While
                        page.AddRect(x + (5 + i) * w, barTop, (k - i) * w, h - capH, Color.Empty, 0, Color.Black, ShapeType.Rectangle)
                        i = k
                    Else
                        i += 1
                    End If
                End While
            End If
            If capH > 0 Then
                Dim capY As Single = If(CaptionPosition = BarCodeCaptionPosition.Above, y, y + h - capH)
                page.AddText(caption, x, capY, Width, capH, Font, Color.Black, TextAlignment.Center, "", False)
            End If
        End Sub

        ' Code39：各文字 9 要素（棒・間の交互、1 = 太）。太 = 細 3 本分、文字間は細い間 1 本
        Private Const C39Chars As String = "0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZ-. *$/+%"
        Private Shared ReadOnly C39() As String = {"000110100", "100100001", "001100001", "101100000", "000110001", "100110000", "001110000", "000100101", "100100100", "001100100",
            "100001001", "001001001", "101001000", "000011001", "100011000", "001011000", "000001101", "100001100", "001001100", "000011100", "100000011", "001000011", "101000010",
            "000010011", "100010010", "001010010", "000000111", "100000110", "001000110", "000010110", "110000001", "011000001", "111000000", "010010001", "110010000", "011010000",
            "010000101", "110000100", "011000100", "010010100", "010101000", "010100010", "010001010", "000101010"}

        Private Shared Function Code39(ByVal t As String) As String
            Dim sb As New System.Text.StringBuilder
            For Each c As Char In "*" & t.ToUpper().Replace("*", "") & "*"
                Dim idx As Integer = C39Chars.IndexOf(c)
                If idx < 0 Then Continue For
                For e As Integer = 0 To 8
                    sb.Append(If(e Mod 2 = 0, "1"c, "0"c), If(C39(idx)(e) = "1"c, 3, 1))
                Next
                sb.Append("0"c)
            Next
            Return sb.ToString()
        End Function

        ' EAN-13：L / G / R の符号と先頭桁による左半分の組合せ
        Private Shared ReadOnly EanL() As String = {"0001101", "0011001", "0010011", "0111101", "0100011", "0110001", "0101111", "0111011", "0110111", "0001011"}
        Private Shared ReadOnly EanParity() As String = {"LLLLLL", "LLGLGG", "LLGGLG", "LLGGGL", "LGLLGG", "LGGLLG", "LGGGLL", "LGLGLG", "LGLGGL", "LGGLGL"}

        Private Shared Function Ean13(ByVal t As String, ByRef caption As String) As String
            Dim d As String = ""
            For Each c As Char In t
                If Char.IsDigit(c) Then d &= c
            Next
            If d.Length < 12 Then d = d.PadLeft(12, "0"c)
            d = d.Substring(0, 12)
            Dim sum As Integer = 0
            For i As Integer = 0 To 11
                sum += (AscW(d(i)) - 48) * If(i Mod 2 = 0, 1, 3)
            Next
            d &= CStr((10 - sum Mod 10) Mod 10)
            caption = d
            Dim sb As New System.Text.StringBuilder("101")
            Dim par As String = EanParity(AscW(d(0)) - 48)
            For i As Integer = 1 To 6
                Dim l As String = EanL(AscW(d(i)) - 48)
                If par(i - 1) = "L"c Then
                    sb.Append(l)
                Else
                    Dim r As String = Complement(l)
                    sb.Append(StrReverse(r))
                End If
            Next
            sb.Append("01010")
            For i As Integer = 7 To 12
                sb.Append(Complement(EanL(AscW(d(i)) - 48)))
            Next
            sb.Append("101")
            Return sb.ToString()
        End Function

        Private Shared Function Complement(ByVal bits As String) As String
            Return bits.Replace("0", "x").Replace("1", "0").Replace("x", "1")
        End Function
    End Class

    Public Class Line
        Inherits ARControl
        Public Property X1 As Single
        Public Property X2 As Single
        Public Property Y1 As Single
        Public Property Y2 As Single
        Public Property LineWeight As Single = 1
        Public Property LineColor As Color = Color.Black
        Public Property LineStyle As LineStyle

        ' 位置と大きさは両端 (X1,Y1)-(X2,Y2) から決まる
        Public Overrides Property Left As Single
            Get
                Return Math.Min(X1, X2)
            End Get
            Set(ByVal value As Single)
                Dim d As Single = value - Left
                X1 += d : X2 += d
            End Set
        End Property
        Public Overrides Property Top As Single
            Get
                Return Math.Min(Y1, Y2)
            End Get
            Set(ByVal value As Single)
                Dim d As Single = value - Top
                Y1 += d : Y2 += d
            End Set
        End Property
        Public Overrides Property Width As Single
            Get
                Return Math.Abs(X2 - X1)
            End Get
            Set(ByVal value As Single)
                If X2 >= X1 Then X2 = X1 + value Else X1 = X2 + value
            End Set
        End Property
        Public Overrides Property Height As Single
            Get
                Return Math.Abs(Y2 - Y1)
            End Get
            Set(ByVal value As Single)
                If Y2 >= Y1 Then Y2 = Y1 + value Else Y1 = Y2 + value
            End Set
        End Property

        Friend Overrides Sub Render(ByVal page As DataDynamics.ActiveReports.Document.Page, ByVal x As Single, ByVal y As Single, ByVal h As Single)
            If LineStyle = LineStyle.Transparent Then Return
            ' X1..Y2 は区域内の座標。区域の原点 (x - Left, y - Top) に足す
            Dim ox As Single = x - Left, oy As Single = y - Top
            ' Apart from Transparent, LineStyle has no effect in this stub, so Dash, Dot and
            ' DashDot lines come out solid. ActiveReports draws them broken.
            page.AddLine(ox + X1, oy + Y1, ox + X2, oy + Y2, LineColor, LineWeight)
        End Sub
    End Class

    Public Class Shape
        Inherits ARControl
        Public Property Style As ShapeType
        Public Property LineWeight As Single = 1
        Public Property LineColor As Color = Color.Black
        Public Property LineStyle As LineStyle
        Public Property RoundingRadius As Single

        Friend Overrides Sub Render(ByVal page As DataDynamics.ActiveReports.Document.Page, ByVal x As Single, ByVal y As Single, ByVal h As Single)
            ' In this stub RoundingRadius is not passed to AddRect, and a Dash or Dot LineStyle
            ' draws solid. ActiveReports rounds RoundRect corners by RoundingRadius and draws the
            ' dashes.
            page.AddRect(x, y, Width, h, If(LineStyle = LineStyle.Transparent, Color.Empty, LineColor), LineWeight, BackColor, Style)
        End Sub
    End Class

    Public Class Picture
        Inherits ARControl
        Public Property Image As Image
        Public Property SizeMode As SizeModes
        Public Property LineWeight As Single = 1
        Public Property LineColor As Color = Color.Black
        Public Property LineStyle As LineStyle

        Public WriteOnly Property ImageData As System.IO.Stream
            Set(ByVal value As System.IO.Stream)
                If value IsNot Nothing Then Image = Image.FromStream(value)
            End Set
        End Property

        Friend Overrides Sub SetBoundValue(ByVal v As Object)
            If TypeOf v Is Byte() Then
                Try
                    Image = Image.FromStream(New System.IO.MemoryStream(DirectCast(v, Byte())))
                Catch
                    Image = Nothing
                End Try
            ElseIf TypeOf v Is Image Then
                Image = DirectCast(v, Image)
            End If
        End Sub

        Friend Overrides Sub Render(ByVal page As DataDynamics.ActiveReports.Document.Page, ByVal x As Single, ByVal y As Single, ByVal h As Single)
            RenderBorder(page, x, y, h)
            If Image IsNot Nothing Then page.AddImage(Image, x, y, Width, h, SizeMode)
        End Sub
    End Class

    ''' <summary>CSS 風の Style 文字列を読む</summary>
    Friend NotInheritable Class StyleParser
        Public Shared Function Value(ByVal style As String, ByVal key As String) As String
            If String.IsNullOrEmpty(style) Then Return ""
            For Each part As String In style.Split(";"c)
                Dim i As Integer = part.IndexOf(":"c)
                If i > 0 AndAlso part.Substring(0, i).Trim().ToLower() = key Then Return part.Substring(i + 1).Trim()
            Next
            Return ""
        End Function

        Public Shared Function SetValue(ByVal style As String, ByVal key As String, ByVal v As String) As String
            Dim parts As New List(Of String)
            For Each part As String In If(style, "").Split(";"c)
                Dim i As Integer = part.IndexOf(":"c)
                If part.Trim() = "" OrElse (i > 0 AndAlso part.Substring(0, i).Trim().ToLower() = key) Then Continue For
                parts.Add(part.Trim())
            Next
            parts.Add(key & ": " & v)
            Return String.Join("; ", parts) & "; "
        End Function

        Public Shared Function FontOf(ByVal style As String) As Font
            Dim family As String = Value(style, "font-family")
            If family = "" Then family = "Arial"
            Dim sizeText As String = Value(style, "font-size").ToLower().Replace("pt", "").Trim()
            Dim size As Single = 10.0!
            Single.TryParse(sizeText, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, size)
            If size <= 0 Then size = 10.0!
            Dim fs As FontStyle = FontStyle.Regular
            If Value(style, "font-weight").ToLower() = "bold" Then fs = fs Or FontStyle.Bold
            If Value(style, "font-style").ToLower() = "italic" Then fs = fs Or FontStyle.Italic
            Dim deco As String = Value(style, "text-decoration").ToLower()
            If deco.Contains("underline") Then fs = fs Or FontStyle.Underline
            If deco.Contains("line-through") Then fs = fs Or FontStyle.Strikeout
            Return New Font(family, size, fs, GraphicsUnit.Point)
        End Function

        Public Shared Function ColorOf(ByVal text As String, ByVal dflt As Color) As Color
            If String.IsNullOrEmpty(text) Then Return dflt
            Try
                If text.StartsWith("#") Then Return ColorTranslator.FromHtml(text)
                Dim c As Color = Color.FromName(text.Replace("Grey", "Gray").Replace("grey", "gray"))
                If c.IsKnownColor Then Return c
            Catch
            End Try
            Return dflt
        End Function
    End Class

    ''' <summary>RTF から文字だけを取り出す</summary>
    Friend NotInheritable Class RtfText
        Public Shared Function PlainText(ByVal rtf As String) As String
            If Not rtf.StartsWith("{\rtf") Then Return rtf
            Dim sb As New System.Text.StringBuilder
            Dim depth As Integer = 0
            Dim skipDepth As Integer = -1
            Dim i As Integer = 0
            Dim bytes As New List(Of Byte)
            Dim enc As System.Text.Encoding
            Try
                enc = System.Text.Encoding.GetEncoding(932)
            Catch
                enc = System.Text.Encoding.Default
            End Try
            Dim flush = Sub()
                            If bytes.Count > 0 Then sb.Append(enc.GetString(bytes.ToArray())) : bytes.Clear()
                        End Sub
            While i < rtf.Length
                Dim c As Char = rtf(i)
                If c = "{"c Then
                    depth += 1 : i += 1
                    If i + 1 < rtf.Length AndAlso rtf(i) = "\"c AndAlso rtf(i + 1) = "*"c AndAlso skipDepth < 0 Then skipDepth = depth
                ElseIf c = "}"c Then
                    If skipDepth = depth Then skipDepth = -1
                    depth -= 1 : i += 1
                ElseIf c = "\"c Then
                    i += 1
                    If i >= rtf.Length Then Exit While
                    Dim n As Char = rtf(i)
                    If n = "'"c AndAlso i + 2 < rtf.Length Then
                        If skipDepth < 0 Then bytes.Add(Convert.ToByte(rtf.Substring(i + 1, 2), 16))
                        i += 3
                    ElseIf Char.IsLetter(n) Then
                        Dim s As Integer = i
                        While i < rtf.Length AndAlso Char.IsLetter(rtf(i)) : i += 1 : End While
                        Dim word As String = rtf.Substring(s, i - s)
                        Dim ps As Integer = i
                        If i < rtf.Length AndAlso (rtf(i) = "-"c OrElse Char.IsDigit(rtf(i))) Then
                            i += 1
                            While i < rtf.Length AndAlso Char.IsDigit(rtf(i)) : i += 1 : End While
                        End If
                        Dim param As String = rtf.Substring(ps, i - ps)
                        If i < rtf.Length AndAlso rtf(i) = " "c Then i += 1
                        Select Case word
                            Case "fonttbl", "colortbl", "stylesheet", "info", "pict", "header", "footer"
                                If skipDepth < 0 Then skipDepth = depth
                            Case "par", "line"
                                If skipDepth < 0 Then flush() : sb.Append(vbCrLf)
                            Case "tab"
                                If skipDepth < 0 Then flush() : sb.Append(vbTab)
                            Case "u"
                                If skipDepth < 0 AndAlso param <> "" Then
                                    flush()
                                    Dim code As Integer = CInt(param)
                                    If code < 0 Then code += 65536
                                    sb.Append(ChrW(code))
                                    If i < rtf.Length AndAlso rtf(i) = "\"c AndAlso i + 1 < rtf.Length AndAlso rtf(i + 1) = "'"c Then i += 4 Else If i < rtf.Length AndAlso rtf(i) <> "\"c AndAlso rtf(i) <> "{"c AndAlso rtf(i) <> "}"c Then i += 1
                                End If
                        End Select
                    Else
                        If skipDepth < 0 AndAlso (n = "\"c OrElse n = "{"c OrElse n = "}"c) Then flush() : sb.Append(n)
                        i += 1
                    End If
                ElseIf c = vbCr OrElse c = vbLf Then
                    i += 1
                Else
                    If skipDepth < 0 Then flush() : sb.Append(c)
                    i += 1
                End If
            End While
            flush()
            Return sb.ToString().TrimEnd(ChrW(13), ChrW(10))
        End Function
    End Class

End Namespace
