' Stand-in for DataDynamics ActiveReports 3 (ActiveReports for .NET 3.0): ActiveReport3 with its
' sections (ReportHeader/Footer, PageHeader/Footer, GroupHeader/Footer, Detail), Fields, PageSettings
' and Run. Called members only. Run runs the report's own code: ReportStart, DataInitialize, then per
' row FetchData (rows from DataSource: an IDataReader, DataTable, DataView or DataSet) and the sections'
' Format / BeforePrint / AfterPrint events, group breaks on GroupHeader.DataField, page header/footer
' per page, ReportEnd; the sections are laid out top to bottom onto pages of the page size
' (Document.Pages: lists of text, line, box and picture items).
Imports System
Imports System.Collections.Generic
Imports System.Drawing

Namespace Global.DataDynamics.ActiveReports

    Public Class ControlCollection
        Inherits System.Collections.ObjectModel.Collection(Of ARControl)

        Public Sub AddRange(ByVal controls() As ARControl)
            For Each c As ARControl In controls
                Add(c)
            Next
        End Sub

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As ARControl
            Get
                For Each c As ARControl In Me
                    If String.Equals(c.Name, name, StringComparison.OrdinalIgnoreCase) Then Return c
                Next
                Return Nothing
            End Get
        End Property
    End Class

    ''' <summary>区域の基底</summary>
    Public Class Section
        Implements System.ComponentModel.ISupportInitialize

        Public Property Name As String = ""
        Public Property Height As Single
        Public Property CanGrow As Boolean = True
        Public Property Visible As Boolean = True
        Public Property BackColor As Color = Color.Transparent
        ''' <summary>
        ''' KeepTogether is never read in this stub. The layout places each section whole and moves
        ''' it to a new page when it does not fit, whereas ActiveReports splits a section across
        ''' pages unless KeepTogether is set.
        ''' </summary>
        Public Property KeepTogether As Boolean
        Public Property NewPage As NewPage
        Public Property ColumnSpacing As Single
        Public Property Tag As Object
        Public ReadOnly Property Controls As New ControlCollection

        Public Event Format As EventHandler
        Public Event BeforePrint As EventHandler
        Public Event AfterPrint As EventHandler

        Friend Sub OnFormat()
            RaiseEvent Format(Me, EventArgs.Empty)
        End Sub
        Friend Sub OnBeforePrint()
            RaiseEvent BeforePrint(Me, EventArgs.Empty)
        End Sub
        Friend Sub OnAfterPrint()
            RaiseEvent AfterPrint(Me, EventArgs.Empty)
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class Detail
        Inherits Section
    End Class
    Public Class PageHeader
        Inherits Section
    End Class
    Public Class PageFooter
        Inherits Section
    End Class
    Public Class ReportHeader
        Inherits Section
    End Class
    Public Class ReportFooter
        Inherits Section
    End Class
    Public Class GroupHeader
        Inherits Section
        Public Property DataField As String = ""
    End Class
    Public Class GroupFooter
        Inherits Section
    End Class

    Public Class SectionCollection
        Inherits System.Collections.ObjectModel.Collection(Of Section)

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As Section
            Get
                For Each s As Section In Me
                    If String.Equals(s.Name, name, StringComparison.OrdinalIgnoreCase) Then Return s
                Next
                Return Nothing
            End Get
        End Property
    End Class

    ''' <summary>データ項目</summary>
    Public Class Field
        Public Sub New(ByVal name As String)
            Me.Name = name
        End Sub
        Public Property Name As String
        Public Property Value As Object
    End Class

    Public Class FieldCollection
        Inherits System.Collections.ObjectModel.Collection(Of Field)

        Public Overloads Function Add(ByVal name As String) As Field
            Dim f As Field = Find(name)
            If f Is Nothing Then
                f = New Field(name)
                MyBase.Add(f)
            End If
            Return f
        End Function

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As Field
            Get
                Return Find(name)
            End Get
        End Property

        Public Overloads Function Contains(ByVal name As String) As Boolean
            Return Find(name) IsNot Nothing
        End Function

        Friend Function Find(ByVal name As String) As Field
            For Each f As Field In Me
                If String.Equals(f.Name, name, StringComparison.OrdinalIgnoreCase) Then Return f
            Next
            Return Nothing
        End Function
    End Class

    Public Class Margins
        Public Property Top As Single = 1
        Public Property Bottom As Single = 1
        Public Property Left As Single = 1
        Public Property Right As Single = 1
    End Class

    ''' <summary>用紙設定（インチ）</summary>
    Public Class PageSettings
        Public Property PaperKind As System.Drawing.Printing.PaperKind = System.Drawing.Printing.PaperKind.A4
        Public Property PaperWidth As Single = 8.5!
        Public Property PaperHeight As Single = 11.0!
        Public Property Orientation As DataDynamics.ActiveReports.Document.PageOrientation
        Public Property Margins As New Margins

        ''' <summary>実際の用紙の幅と高さ（向きを含む）</summary>
        Friend Function ActualSize() As SizeF
            Dim w As Single = PaperWidth, h As Single = PaperHeight
            Select Case PaperKind
                Case System.Drawing.Printing.PaperKind.A4 : w = 8.27! : h = 11.69!
                Case System.Drawing.Printing.PaperKind.A3 : w = 11.69! : h = 16.54!
                Case System.Drawing.Printing.PaperKind.A5 : w = 5.83! : h = 8.27!
                Case System.Drawing.Printing.PaperKind.B4 : w = 9.84! : h = 13.9!
                Case System.Drawing.Printing.PaperKind.B5 : w = 7.17! : h = 10.12!
                Case System.Drawing.Printing.PaperKind.JapanesePostcard : w = 3.94! : h = 5.83!
                Case System.Drawing.Printing.PaperKind.Letter : w = 8.5! : h = 11.0!
            End Select
            If Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Landscape AndAlso w < h Then Return New SizeF(h, w)
            If Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Portrait AndAlso w > h AndAlso PaperKind <> System.Drawing.Printing.PaperKind.Custom Then Return New SizeF(h, w)
            Return New SizeF(w, h)
        End Function
    End Class

    Public Class StyleSheet
        Inherits System.Collections.ObjectModel.Collection(Of Global.DDCssLib.StyleSheetRule)
    End Class

    ''' <summary>帳票</summary>
    Public Class ActiveReport3
        Inherits System.ComponentModel.Component
        Implements System.ComponentModel.ISupportInitialize

        Public Class FetchEventArgs
            Inherits EventArgs
            Public Property EOF As Boolean
        End Class

        Public Delegate Sub FetchEventHandler(ByVal sender As Object, ByVal eArgs As FetchEventArgs)

        Public Event ReportStart As EventHandler
        Public Event ReportEnd As EventHandler
        Public Event DataInitialize As EventHandler
        Public Event FetchData As FetchEventHandler
        Public Event NoData As EventHandler
        Public Event PageStart As EventHandler
        Public Event PageEnd As EventHandler

        Public ReadOnly Property Sections As New SectionCollection
        Public ReadOnly Property Fields As New FieldCollection
        Public ReadOnly Property PageSettings As New PageSettings
        Public ReadOnly Property StyleSheet As New StyleSheet
        Public Property Document As New DataDynamics.ActiveReports.Document.Document("ARNet Document")
        Public Property PrintWidth As Single = 6.5!
        Public Property DataSource As Object
        Public Property DataMember As String = ""
        Public Property MasterReport As Boolean = True
        Public Property Name As String = ""

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Private m_Stop As Boolean

        Public Sub [Stop]()
            m_Stop = True
        End Sub

        Public Sub Cancel()
            m_Stop = True
        End Sub

        Public Sub Run()
            Run(False)
        End Sub

        ''' <summary>帳票を作る（ページは Document.Pages に入る）</summary>
        Public Sub Run(ByVal syncDocument As Boolean)
            Dim eng As New ReportEngine(Me)
            m_Stop = False
            Document.Pages.Clear()
            RaiseEvent ReportStart(Me, EventArgs.Empty)
            Document.PageSize = PageSettings.ActualSize()
            eng.OpenSource(DataSource)
            RaiseEvent DataInitialize(Me, EventArgs.Empty)
            eng.Start()
            Dim rows As Integer = 0
            Do While Not m_Stop
                Dim e As New FetchEventArgs
                e.EOF = Not eng.ReadRow()
                If eng.HasSource OrElse FetchDataEvent IsNot Nothing Then
                    RaiseEvent FetchData(Me, e)
                ElseIf rows = 0 Then
                    e.EOF = False ' データ元も FetchData も無い帳票は明細を一度だけ印刷する
                End If
                If e.EOF Then Exit Do
                eng.Row(rows = 0)
                rows += 1
            Loop
            If rows = 0 Then RaiseEvent NoData(Me, EventArgs.Empty)
            eng.Finish(rows > 0)
            RaiseEvent ReportEnd(Me, EventArgs.Empty)
            Document.ResolvePageNumbers()
        End Sub

        Friend Sub RaisePageStart()
            RaiseEvent PageStart(Me, EventArgs.Empty)
        End Sub
        Friend Sub RaisePageEnd()
            RaiseEvent PageEnd(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>帳票の組版（行ごとの区域の印刷とページ送り）</summary>
    Friend Class ReportEngine
        Private ReadOnly m_Rpt As ActiveReport3
        Private m_Reader As System.Data.IDataReader
        Private m_Table As System.Data.DataView
        Private m_TableRow As Integer = -1
        Private m_Names As New List(Of String)
        Private m_Page As DataDynamics.ActiveReports.Document.Page
        Private m_Y As Single
        Private m_Bottom As Single
        Private m_Left As Single
        Private m_Groups As New List(Of GroupHeader)
        Private m_Footers As New List(Of GroupFooter)
        Private m_Keys As New List(Of Object)
        Private m_Prev As Dictionary(Of String, Object)
        Private m_Sums As New List(Of TextBox)
        Private m_Acc As New Dictionary(Of TextBox, Double())
        Private m_Measure As Graphics
        Private m_InPageFooter As Boolean
        Private m_BodyOnPage As Boolean

        Public Sub New(ByVal rpt As ActiveReport3)
            m_Rpt = rpt
        End Sub

        Public ReadOnly Property HasSource As Boolean
            Get
                Return m_Reader IsNot Nothing OrElse m_Table IsNot Nothing
            End Get
        End Property

        Public Sub OpenSource(ByVal src As Object)
            If TypeOf src Is System.Data.DataSet Then
                Dim ds As System.Data.DataSet = DirectCast(src, System.Data.DataSet)
                src = If(m_Rpt.DataMember <> "" AndAlso ds.Tables.Contains(m_Rpt.DataMember), ds.Tables(m_Rpt.DataMember), If(ds.Tables.Count > 0, ds.Tables(0), Nothing))
            End If
            If TypeOf src Is System.Data.DataTable Then src = DirectCast(src, System.Data.DataTable).DefaultView
            If TypeOf src Is System.Data.DataView Then
                m_Table = DirectCast(src, System.Data.DataView)
                For Each c As System.Data.DataColumn In m_Table.Table.Columns
                    m_Names.Add(c.ColumnName)
                Next
            ElseIf TypeOf src Is System.Data.IDataReader Then
                m_Reader = DirectCast(src, System.Data.IDataReader)
                For i As Integer = 0 To m_Reader.FieldCount - 1
                    m_Names.Add(m_Reader.GetName(i))
                Next
            End If
            For Each n As String In m_Names
                m_Rpt.Fields.Add(n)
            Next
        End Sub

        ''' <summary>次の行を Fields に読む。尽きたらデータ元の項目は空になる</summary>
        Public Function ReadRow() As Boolean
            If Not ReadSourceRow() Then
                For Each n As String In m_Names
                    m_Rpt.Fields.Find(n).Value = Nothing
                Next
                Return False
            End If
            Return True
        End Function

        Private Function ReadSourceRow() As Boolean
            If m_Reader IsNot Nothing Then
                If m_Reader.IsClosed OrElse Not m_Reader.Read() Then Return False
                For i As Integer = 0 To m_Names.Count - 1
                    m_Rpt.Fields.Find(m_Names(i)).Value = m_Reader.GetValue(i)
                Next
                Return True
            ElseIf m_Table IsNot Nothing Then
                m_TableRow += 1
                If m_TableRow >= m_Table.Count Then Return False
                For Each n As String In m_Names
                    m_Rpt.Fields.Find(n).Value = m_Table(m_TableRow)(n)
                Next
                Return True
            End If
            Return False
        End Function

        Public Sub Start()
            Dim bmp As New Bitmap(1, 1)
            bmp.SetResolution(100, 100) ' 1 画素 = 1/100 インチ
            m_Measure = Graphics.FromImage(bmp)
            m_Measure.PageUnit = GraphicsUnit.Pixel
            For Each s As Section In m_Rpt.Sections
                If TypeOf s Is GroupHeader Then m_Groups.Add(DirectCast(s, GroupHeader))
                If TypeOf s Is GroupFooter Then m_Footers.Insert(0, DirectCast(s, GroupFooter))
                For Each c As ARControl In s.Controls
                    If TypeOf c Is RichTextBox Then DirectCast(c, RichTextBox).Fields = m_Rpt.Fields
                    If TypeOf c Is TextBox AndAlso DirectCast(c, TextBox).SummaryType <> SummaryType.None Then
                        m_Sums.Add(DirectCast(c, TextBox))
                        m_Acc(DirectCast(c, TextBox)) = New Double() {0, 0}
                    End If
                Next
            Next
        End Sub

        ''' <summary>一行分：グループの切れ目、グループヘッダー、明細</summary>
        Public Sub Row(ByVal first As Boolean)
            BindAll()
            Dim keys As New List(Of Object)
            For Each gh As GroupHeader In m_Groups
                Dim f As Field = m_Rpt.Fields.Find(gh.DataField)
                keys.Add(If(f Is Nothing, Nothing, f.Value))
            Next
            Dim level As Integer = If(first, 0, -1)
            If Not first Then
                For i As Integer = 0 To keys.Count - 1
                    If Not Object.Equals(keys(i), m_Keys(i)) Then level = i : Exit For
                Next
            End If
            If first Then
                NewPage()
                For Each s As Section In m_Rpt.Sections
                    If TypeOf s Is ReportHeader Then PrintSection(s)
                Next
            ElseIf level >= 0 Then
                ' 切れたグループのフッターは前の行の値で印刷する
                Dim cur As Dictionary(Of String, Object) = Snapshot()
                Restore(m_Prev)
                BindAll()
                For i As Integer = m_Groups.Count - 1 To level Step -1
                    Dim gf As GroupFooter = FooterOf(i)
                    If gf IsNot Nothing Then PrintSection(gf)
                    ResetSums(m_Groups(i).Name)
                Next
                Restore(cur)
                BindAll()
            End If
            m_Keys = keys
            If level >= 0 Then
                For i As Integer = level To m_Groups.Count - 1
                    PrintSection(m_Groups(i))
                Next
            End If
            Accumulate()
            For Each s As Section In m_Rpt.Sections
                If TypeOf s Is Detail Then PrintSection(s)
            Next
            m_Prev = Snapshot()
        End Sub

        Public Sub Finish(ByVal hadRows As Boolean)
            If Not hadRows Then
                NewPage()
                For Each s As Section In m_Rpt.Sections
                    If TypeOf s Is ReportHeader Then PrintSection(s)
                Next
            Else
                Restore(m_Prev) ' 最後の行の値でフッターを印刷する
                BindAll()
                For i As Integer = m_Groups.Count - 1 To 0 Step -1
                    Dim gf As GroupFooter = FooterOf(i)
                    If gf IsNot Nothing Then PrintSection(gf)
                Next
            End If
            For Each s As Section In m_Rpt.Sections
                If TypeOf s Is ReportFooter Then PrintSection(s)
            Next
            EndPage()
            m_Measure.Dispose()
        End Sub

        Private Function FooterOf(ByVal groupIndex As Integer) As GroupFooter
            ' フッターは Sections に内側から並ぶので、逆順に集めた m_Footers の添字がグループの添字
            If groupIndex < m_Footers.Count Then Return m_Footers(groupIndex)
            Return Nothing
        End Function

        ''' <summary>行を読んだ後、全区域の DataField を持つコントロールにその行の値を入れる</summary>
        Private Sub BindAll()
            For Each s As Section In m_Rpt.Sections
                For Each c As ARControl In s.Controls
                    If c.DataField = "" Then Continue For
                    Dim t As TextBox = TryCast(c, TextBox)
                    If t IsNot Nothing AndAlso t.SummaryType <> SummaryType.None Then Continue For
                    Dim found As Boolean
                    Dim v As Object = FieldValue(c.DataField, found)
                    If found Then c.SetBoundValue(v)
                Next
            Next
        End Sub

        ''' <summary>データ項目の値（"=A*B" の形は計算式として評価する）</summary>
        Private Function FieldValue(ByVal dataField As String, ByRef found As Boolean) As Object
            found = False
            If dataField Is Nothing OrElse dataField = "" Then Return Nothing
            If Not dataField.StartsWith("=") Then
                Dim f As Field = m_Rpt.Fields.Find(dataField)
                If f Is Nothing Then Return Nothing
                found = True
                Return f.Value
            End If
            Dim expr As String = System.Text.RegularExpressions.Regex.Replace(dataField.Substring(1), "[A-Za-z_][A-Za-z0-9_]*",
                Function(m) As String
                    Dim f As Field = m_Rpt.Fields.Find(m.Value)
                    If f Is Nothing Then Return m.Value
                    If f.Value Is Nothing OrElse TypeOf f.Value Is DBNull Then Return "0"
                    If TypeOf f.Value Is String AndAlso Not Microsoft.VisualBasic.Information.IsNumeric(f.Value) Then Return "'" & f.Value.ToString().Replace("'", "''") & "'"
                    Return Convert.ToString(f.Value, System.Globalization.CultureInfo.InvariantCulture)
                End Function)
            Try
                found = True
                Return New System.Data.DataTable().Compute(expr, "")
            Catch
                Return Nothing
            End Try
        End Function

        Private Function Snapshot() As Dictionary(Of String, Object)
            Dim d As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
            For Each f As Field In m_Rpt.Fields
                d(f.Name) = f.Value
            Next
            Return d
        End Function

        Private Sub Restore(ByVal d As Dictionary(Of String, Object))
            If d Is Nothing Then Return
            For Each f As Field In m_Rpt.Fields
                If d.ContainsKey(f.Name) Then f.Value = d(f.Name)
            Next
        End Sub

        Private Sub Accumulate()
            For Each t As TextBox In m_Sums
                If t.SummaryType = SummaryType.PageCount Then Continue For
                Dim fv As Object = FieldValue(t.DataField, Nothing)
                Dim v As Double = 0
                If fv IsNot Nothing AndAlso Not TypeOf fv Is DBNull Then
                    Try
                        v = CDbl(fv)
                    Catch
                    End Try
                End If
                Dim acc() As Double = m_Acc(t)
                acc(1) += 1
                Select Case t.SummaryFunc
                    Case ActiveReports.SummaryFunc.Count : acc(0) += 1
                    Case ActiveReports.SummaryFunc.Min : acc(0) = If(acc(1) = 1, v, Math.Min(acc(0), v))
                    Case ActiveReports.SummaryFunc.Max : acc(0) = If(acc(1) = 1, v, Math.Max(acc(0), v))
                    Case Else : acc(0) += v
                End Select
            Next
        End Sub

        Private Sub ResetSums(ByVal groupName As String)
            For Each t As TextBox In m_Sums
                If t.SummaryType = SummaryType.SubTotal AndAlso t.SummaryRunning <> SummaryRunning.All AndAlso
                   (t.SummaryGroup = "" OrElse String.Equals(t.SummaryGroup, groupName, StringComparison.OrdinalIgnoreCase)) Then
                    m_Acc(t)(0) = 0 : m_Acc(t)(1) = 0
                End If
            Next
        End Sub

        Private Sub NewPage()
            Dim sz As SizeF = m_Rpt.Document.PageSize
            m_Page = New DataDynamics.ActiveReports.Document.Page(sz.Width, sz.Height)
            m_Rpt.Document.Pages.Add(m_Page)
            m_Left = m_Rpt.PageSettings.Margins.Left
            m_Y = m_Rpt.PageSettings.Margins.Top
            m_Bottom = sz.Height - m_Rpt.PageSettings.Margins.Bottom
            For Each s As Section In m_Rpt.Sections
                If TypeOf s Is PageFooter Then m_Bottom -= s.Height
            Next
            For Each t As TextBox In m_Sums
                If t.SummaryType = SummaryType.PageTotal AndAlso t.SummaryRunning <> SummaryRunning.All Then m_Acc(t)(0) = 0 : m_Acc(t)(1) = 0
            Next
            m_Rpt.RaisePageStart()
            For Each s As Section In m_Rpt.Sections
                If TypeOf s Is PageHeader Then PrintSection(s)
            Next
            m_BodyOnPage = False
        End Sub

        Private Sub EndPage()
            If m_Page Is Nothing Then Return
            Dim sz As SizeF = m_Rpt.Document.PageSize
            m_InPageFooter = True
            For Each s As Section In m_Rpt.Sections
                If TypeOf s Is PageFooter Then
                    m_Y = sz.Height - m_Rpt.PageSettings.Margins.Bottom - s.Height
                    m_Bottom = Single.MaxValue
                    PrintSection(s)
                End If
            Next
            m_InPageFooter = False
            m_Rpt.RaisePageEnd()
        End Sub

        ''' <summary>区域を一つ印刷する：値の連結、Format、高さ、改ページ、BeforePrint、描画、AfterPrint</summary>
        Private Sub PrintSection(ByVal s As Section)
            For Each c As ARControl In s.Controls
                Dim t As TextBox = TryCast(c, TextBox)
                If t IsNot Nothing AndAlso t.SummaryType <> SummaryType.None Then
                    If t.SummaryType = SummaryType.PageCount Then
                        t.Value = m_Rpt.Document.Pages.Count
                    Else
                        Dim acc() As Double = m_Acc(t)
                        t.Value = If(t.SummaryFunc = ActiveReports.SummaryFunc.Avg, If(acc(1) = 0, 0, acc(0) / acc(1)), acc(0))
                    End If
                End If
            Next
            s.OnFormat()
            If Not s.Visible Then Return
            ' CanGrow：文字に合わせて伸ばした高さは BeforePrint から見え、AfterPrint の後に設計時の高さへ戻す
            Dim h As Single = s.Height
            Dim grown As New Dictionary(Of ARControl, Single)
            If s.CanGrow Then
                For Each c As ARControl In s.Controls
                    If Not c.Visible Then Continue For
                    Dim ch As Single = c.GrownHeight(m_Measure)
                    If ch > c.Height + 0.0001 Then grown(c) = c.Height : c.Height = ch
                    h = Math.Max(h, c.Top + c.Height)
                Next
            End If
            If Not m_InPageFooter AndAlso Not TypeOf s Is PageHeader Then
                If (s.NewPage = ActiveReports.NewPage.Before OrElse s.NewPage = ActiveReports.NewPage.BeforeAfter) AndAlso m_BodyOnPage Then EndPage() : NewPage()
                If m_Y + h > m_Bottom + 0.001 AndAlso m_BodyOnPage Then EndPage() : NewPage()
                m_BodyOnPage = True
            End If
            s.OnBeforePrint()
            For Each c As ARControl In s.Controls
                If s.CanGrow AndAlso c.Visible Then h = Math.Max(h, c.Top + c.Height) ' BeforePrint で動かしたものも含める
            Next
            If s.BackColor.A <> 0 Then m_Page.AddRect(m_Left, m_Y, m_Rpt.PrintWidth, h, Color.Empty, 0, s.BackColor, ShapeType.Rectangle)
            For Each c As ARControl In s.Controls
                If c.Visible Then c.Render(m_Page, m_Left + c.Left, m_Y + c.Top, c.Height)
            Next
            m_Y += h
            s.OnAfterPrint()
            For Each kv As KeyValuePair(Of ARControl, Single) In grown
                kv.Key.Height = kv.Value
            Next
            If Not m_InPageFooter AndAlso (s.NewPage = ActiveReports.NewPage.After OrElse s.NewPage = ActiveReports.NewPage.BeforeAfter) Then EndPage() : NewPage()
        End Sub
    End Class

End Namespace
