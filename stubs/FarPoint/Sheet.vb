' Stand-in for FarPoint Spread for Windows Forms (FarPoint.Win.Spread): the sheet model.
' SheetView and its cells, rows, columns, headers and styles as the forms call them.
' Called members only.
Imports System.Drawing
Imports FarPoint.Win.Spread.CellType

Namespace Global.FarPoint.Win.Spread

    ''' <summary>One cell's stored data (a value and the style set on the cell itself).</summary>
    Friend Class CellData
        Public Value As Object
        Public Tag As Object
        Public Note As String
        Public Locked As Object              ' Nothing = inherit
        Public CellType As ICellType
        Public BackColor As Color = Color.Empty
        Public ForeColor As Color = Color.Empty
        Public Font As Font
        Public HAlign As Object
        Public VAlign As Object
        Public Border As Object
    End Class

    ''' <summary>Style set on a whole row or column (or the default row/column).</summary>
    Friend Class AxisData
        Public Size As Single = -1
        Public Visible As Boolean = True
        Public Locked As Object
        Public CellType As ICellType
        Public BackColor As Color = Color.Empty
        Public ForeColor As Color = Color.Empty
        Public Font As Font
        Public HAlign As Object
        Public VAlign As Object
        Public Tag As Object
        Public Resizable As Boolean = True
        Public AllowAutoSort As Boolean
        Public ShowSortIndicator As Boolean
        Public SortedAscending As Boolean
        Public TabStop As Boolean = True
        Public Border As Object
        Public Renderer As Object
    End Class

    ''' <summary>A block of cells (the data area, the column header or the row header).</summary>
    Friend Class CellStore
        Public Rows As New List(Of Dictionary(Of Integer, CellData))
        Public RowAxis As New List(Of AxisData)
        Public ColAxis As New List(Of AxisData)
        Public DefaultRow As New AxisData
        Public DefaultCol As New AxisData
        ''' <summary>Column settings made before the column exists (kept until ColumnCount reaches it).</summary>
        Public ColExtra As New Dictionary(Of Integer, AxisData)
        Public DefaultRowSize As Single
        Public DefaultColSize As Single

        Public Sub New(ByVal rowSize As Single, ByVal colSize As Single)
            DefaultRowSize = rowSize : DefaultColSize = colSize
        End Sub

        Public Property RowCount() As Integer
            Get
                Return Rows.Count
            End Get
            Set(ByVal value As Integer)
                If value < 0 Then value = 0
                While Rows.Count < value
                    Rows.Add(Nothing) : RowAxis.Add(Nothing)
                End While
                If Rows.Count > value Then
                    Rows.RemoveRange(value, Rows.Count - value)
                    RowAxis.RemoveRange(value, RowAxis.Count - value)
                End If
            End Set
        End Property

        Public Property ColumnCount() As Integer
            Get
                Return ColAxis.Count
            End Get
            Set(ByVal value As Integer)
                If value < 0 Then value = 0
                While ColAxis.Count < value
                    Dim kept As AxisData = Nothing
                    ColExtra.TryGetValue(ColAxis.Count, kept)
                    ColAxis.Add(kept)
                End While
                If ColAxis.Count > value Then
                    ColAxis.RemoveRange(value, ColAxis.Count - value)
                    For Each d As Dictionary(Of Integer, CellData) In Rows
                        If d Is Nothing Then Continue For
                        For Each k As Integer In New List(Of Integer)(d.Keys)
                            If k >= value Then d.Remove(k)
                        Next
                    Next
                End If
            End Set
        End Property

        Public Function GetData(ByVal r As Integer, ByVal c As Integer, ByVal create As Boolean) As CellData
            If r < 0 OrElse c < 0 Then Return Nothing
            ' outside the sheet: reads give nothing, writes go nowhere
            If r >= Rows.Count OrElse c >= ColAxis.Count Then Return If(create, New CellData, Nothing)
            Dim d As Dictionary(Of Integer, CellData) = Rows(r)
            If d Is Nothing Then
                If Not create Then Return Nothing
                d = New Dictionary(Of Integer, CellData)
                Rows(r) = d
            End If
            Dim cd As CellData = Nothing
            If Not d.TryGetValue(c, cd) AndAlso create Then
                cd = New CellData
                d(c) = cd
            End If
            Return cd
        End Function

        Public Function RowAx(ByVal r As Integer, ByVal create As Boolean) As AxisData
            If r < 0 Then Return If(create, DefaultRow, Nothing)
            If r >= RowAxis.Count Then Return If(create, New AxisData, Nothing)
            If RowAxis(r) Is Nothing AndAlso create Then RowAxis(r) = New AxisData
            Return RowAxis(r)
        End Function

        Public Function ColAx(ByVal c As Integer, ByVal create As Boolean) As AxisData
            If c < 0 Then Return If(create, DefaultCol, Nothing)
            If c >= ColAxis.Count Then
                If Not create Then Return Nothing
                If Not ColExtra.ContainsKey(c) Then ColExtra(c) = New AxisData
                Return ColExtra(c)
            End If
            If ColAxis(c) Is Nothing AndAlso create Then ColAxis(c) = New AxisData
            Return ColAxis(c)
        End Function

        Public Function RowSize(ByVal r As Integer) As Single
            Dim a As AxisData = RowAx(r, False)
            If a IsNot Nothing AndAlso Not a.Visible Then Return 0
            If a IsNot Nothing AndAlso a.Size >= 0 Then Return a.Size
            If DefaultRow.Size >= 0 Then Return DefaultRow.Size
            Return DefaultRowSize
        End Function

        Public Function ColSize(ByVal c As Integer) As Single
            Dim a As AxisData = ColAx(c, False)
            If a IsNot Nothing AndAlso Not a.Visible Then Return 0
            If a IsNot Nothing AndAlso a.Size >= 0 Then Return a.Size
            If DefaultCol.Size >= 0 Then Return DefaultCol.Size
            Return DefaultColSize
        End Function

        Public Sub InsertRows(ByVal r As Integer, ByVal n As Integer)
            If r > Rows.Count Then RowCount = r
            For i As Integer = 1 To n
                Rows.Insert(r, Nothing) : RowAxis.Insert(r, Nothing)
            Next
        End Sub

        Public Sub RemoveRows(ByVal r As Integer, ByVal n As Integer)
            If r >= Rows.Count OrElse r < 0 Then Return
            n = Math.Min(n, Rows.Count - r)
            Rows.RemoveRange(r, n) : RowAxis.RemoveRange(r, n)
        End Sub

    End Class

    ''' <summary>A sheet of the spread: cells, rows, columns, headers, the active cell and the selection.</summary>
    <System.ComponentModel.ToolboxItem(False)>
    Public Class SheetView
        Implements System.ComponentModel.ISupportInitialize

        Friend Data As New CellStore(20, 60)
        Friend ColHead As New CellStore(20, 60)
        Friend RowHead As New CellStore(20, 35)
        Friend Owner As FpSpread
        Private _activeRow As Integer
        Private _activeCol As Integer
        Private _cells As Cells
        Private _columns As Columns
        Private _rows As Rows
        Private _colHeader As ColumnHeader
        Private _rowHeader As RowHeader
        Private _alt As AlternatingRows

        Public Property SheetName As String = "Sheet1"
        Public Property DefaultStyle As New StyleInfo
        Public Property SheetCornerStyle As New StyleInfo
        Public Property SheetCornerHorizontalGridLine As GridLine
        Public Property SheetCornerVerticalGridLine As GridLine
        Public Property SelectionPolicy As Model.SelectionPolicy = Model.SelectionPolicy.MultiRange
        Public Property SelectionStyle As SelectionStyles = SelectionStyles.Both

        Public Sub New()
            Reset()
        End Sub

        Public Sub Reset()
            Data = New CellStore(20, 60)
            ColHead = New CellStore(20, 60)
            RowHead = New CellStore(20, 35)
            ' a new sheet has 500 rows and 500 columns (forms that never set ColumnCount write up to column 16)
            Data.RowCount = 500 : Data.ColumnCount = 500
            ColHead.RowCount = 1 : ColHead.ColumnCount = 500
            RowHead.RowCount = 500 : RowHead.ColumnCount = 1
            _cells = New Cells(Me, Data)
            _columns = New Columns(Me, Data, True)
            _rows = New Rows(Me, Data, False)
            _colHeader = New ColumnHeader(Me)
            _rowHeader = New RowHeader(Me)
            _alt = New AlternatingRows(Me)
            _activeRow = 0 : _activeCol = 0
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            Invalidate()
        End Sub

        Friend Sub Invalidate()
            If Owner IsNot Nothing Then Owner.SheetChanged(Me)
        End Sub

        Public Property RowCount() As Integer
            Get
                Return Data.RowCount
            End Get
            Set(ByVal value As Integer)
                Data.RowCount = value
                RowHead.RowCount = value
                If _activeRow >= value Then _activeRow = Math.Max(0, value - 1)
                Invalidate()
            End Set
        End Property

        Public Property ColumnCount() As Integer
            Get
                Return Data.ColumnCount
            End Get
            Set(ByVal value As Integer)
                Data.ColumnCount = value
                ColHead.ColumnCount = value
                If _activeCol >= value Then _activeCol = Math.Max(0, value - 1)
                Invalidate()
            End Set
        End Property

        Public ReadOnly Property Cells() As Cells
            Get
                Return _cells
            End Get
        End Property

        Public ReadOnly Property Columns() As Columns
            Get
                Return _columns
            End Get
        End Property

        Public ReadOnly Property Rows() As Rows
            Get
                Return _rows
            End Get
        End Property

        Public ReadOnly Property ColumnHeader() As ColumnHeader
            Get
                Return _colHeader
            End Get
        End Property

        Public ReadOnly Property RowHeader() As RowHeader
            Get
                Return _rowHeader
            End Get
        End Property

        Public ReadOnly Property AlternatingRows() As AlternatingRows
            Get
                Return _alt
            End Get
        End Property

        Public Property FrozenColumnCount As Integer

        ' ---- active cell ----
        Public Property ActiveRowIndex() As Integer
            Get
                Return _activeRow
            End Get
            Set(ByVal value As Integer)
                _activeRow = value
                Invalidate()
            End Set
        End Property

        Public Property ActiveColumnIndex() As Integer
            Get
                Return _activeCol
            End Get
            Set(ByVal value As Integer)
                _activeCol = value
                Invalidate()
            End Set
        End Property

        Public ReadOnly Property ActiveRow() As Row
            Get
                Return Rows(_activeRow)
            End Get
        End Property

        Public ReadOnly Property ActiveColumn() As Column
            Get
                Return Columns(_activeCol)
            End Get
        End Property

        ''' <summary>
        ''' clearSelection is ignored here, and the sheet keeps no selection at all, unlike
        ''' FarPoint, where True clears the selection when the active cell moves.
        ''' </summary>
        Public Sub SetActiveCell(ByVal row As Integer, ByVal column As Integer, Optional ByVal clearSelection As Boolean = True)
            If Owner IsNot Nothing Then
                Owner.MoveActiveCell(Me, row, column, False)
            Else
                _activeRow = row : _activeCol = column
            End If
        End Sub

        Friend Sub SetActiveDirect(ByVal row As Integer, ByVal column As Integer)
            _activeRow = row : _activeCol = column
        End Sub

        ' ---- selection ----

        ' ---- values ----
        Public Function GetValue(ByVal row As Integer, ByVal column As Integer) As Object
            Return Cells(row, column).Value
        End Function

        Public Sub SetValue(ByVal row As Integer, ByVal column As Integer, ByVal value As Object)
            Cells(row, column).Value = value
        End Sub

        Public Function GetText(ByVal row As Integer, ByVal column As Integer) As String
            Return Cells(row, column).Text
        End Function

        Public Function GetCellType(ByVal row As Integer, ByVal column As Integer) As ICellType
            Return EffectiveCellType(row, column)
        End Function

        Public Sub SetColumnWidth(ByVal column As Integer, ByVal value As Single)
            Columns(column).Width = value
        End Sub

        ' ---- styles ----
        Public Function GetStyleInfo(ByVal row As Integer, ByVal column As Integer) As StyleInfo
            Dim s As New StyleInfo
            If row < 0 AndAlso column < 0 Then
                s.Font = DefaultStyle.Font : s.BackColor = DefaultStyle.BackColor : s.ForeColor = DefaultStyle.ForeColor
                s.HorizontalAlignment = DefaultStyle.HorizontalAlignment : s.CellType = DefaultStyle.CellType
            ElseIf row < 0 Then
                Dim a As AxisData = Data.ColAx(column, True)
                s.Font = a.Font : s.BackColor = a.BackColor : s.ForeColor = a.ForeColor : s.CellType = a.CellType
                If a.HAlign IsNot Nothing Then s.HorizontalAlignment = CType(a.HAlign, CellHorizontalAlignment)
                If a.Locked IsNot Nothing Then s.Locked = CBool(a.Locked)
            ElseIf column < 0 Then
                Dim a As AxisData = Data.RowAx(row, True)
                s.Font = a.Font : s.BackColor = a.BackColor : s.ForeColor = a.ForeColor : s.CellType = a.CellType
                If a.HAlign IsNot Nothing Then s.HorizontalAlignment = CType(a.HAlign, CellHorizontalAlignment)
                If a.Locked IsNot Nothing Then s.Locked = CBool(a.Locked)
            Else
                Dim c As CellData = Data.GetData(row, column, True)
                s.Font = c.Font : s.BackColor = c.BackColor : s.ForeColor = c.ForeColor : s.CellType = c.CellType
                If c.HAlign IsNot Nothing Then s.HorizontalAlignment = CType(c.HAlign, CellHorizontalAlignment)
                If c.Locked IsNot Nothing Then s.Locked = CBool(c.Locked)
            End If
            Return s
        End Function

        ''' <summary>
        ''' Only the font, the colours, the cell type, the horizontal alignment and the lock are
        ''' copied. The style's vertical alignment, border, renderer and tab stop are dropped,
        ''' unlike FarPoint, which applies the whole style to the cell, row or column.
        ''' </summary>
        Public Sub SetStyleInfo(ByVal row As Integer, ByVal column As Integer, ByVal style As StyleInfo)
            If style Is Nothing Then Return
            If row < 0 AndAlso column < 0 Then
                DefaultStyle = style
            ElseIf row < 0 Then
                Dim a As AxisData = Data.ColAx(column, True)
                a.Font = style.Font : a.BackColor = style.BackColor : a.ForeColor = style.ForeColor
                If style.CellType IsNot Nothing Then a.CellType = style.CellType
                If style.HorizontalAlignmentSet Then a.HAlign = style.HorizontalAlignment
                If style.LockedSet Then a.Locked = style.Locked
            ElseIf column < 0 Then
                Dim a As AxisData = Data.RowAx(row, True)
                a.Font = style.Font : a.BackColor = style.BackColor : a.ForeColor = style.ForeColor
                If style.CellType IsNot Nothing Then a.CellType = style.CellType
                If style.HorizontalAlignmentSet Then a.HAlign = style.HorizontalAlignment
                If style.LockedSet Then a.Locked = style.Locked
            Else
                Dim c As CellData = Data.GetData(row, column, True)
                c.Font = style.Font : c.BackColor = style.BackColor : c.ForeColor = style.ForeColor
                If style.CellType IsNot Nothing Then c.CellType = style.CellType
                If style.HorizontalAlignmentSet Then c.HAlign = style.HorizontalAlignment
                If style.LockedSet Then c.Locked = style.Locked
            End If
            Invalidate()
        End Sub

        Friend Function EffectiveCellType(ByVal r As Integer, ByVal c As Integer) As ICellType
            Dim cd As CellData = Data.GetData(r, c, False)
            If cd IsNot Nothing AndAlso cd.CellType IsNot Nothing Then Return cd.CellType
            Dim ra As AxisData = Data.RowAx(r, False)
            If ra IsNot Nothing AndAlso ra.CellType IsNot Nothing Then Return ra.CellType
            Dim ca As AxisData = Data.ColAx(c, False)
            If ca IsNot Nothing AndAlso ca.CellType IsNot Nothing Then Return ca.CellType
            If Data.DefaultCol.CellType IsNot Nothing Then Return Data.DefaultCol.CellType
            If DefaultStyle IsNot Nothing AndAlso DefaultStyle.CellType IsNot Nothing Then Return DefaultStyle.CellType
            Return Nothing
        End Function

        Friend Function EffectiveLocked(ByVal r As Integer, ByVal c As Integer) As Boolean
            Dim cd As CellData = Data.GetData(r, c, False)
            If cd IsNot Nothing AndAlso cd.Locked IsNot Nothing Then Return CBool(cd.Locked)
            Dim ra As AxisData = Data.RowAx(r, False)
            If ra IsNot Nothing AndAlso ra.Locked IsNot Nothing Then Return CBool(ra.Locked)
            Dim ca As AxisData = Data.ColAx(c, False)
            If ca IsNot Nothing AndAlso ca.Locked IsNot Nothing Then Return CBool(ca.Locked)
            If Data.DefaultCol.Locked IsNot Nothing Then Return CBool(Data.DefaultCol.Locked)
            If DefaultStyle IsNot Nothing AndAlso DefaultStyle.LockedSet Then Return DefaultStyle.Locked
            Return False
        End Function

        Friend Function EffectiveBackColor(ByVal r As Integer, ByVal c As Integer) As Color
            Dim cd As CellData = Data.GetData(r, c, False)
            If cd IsNot Nothing AndAlso Not cd.BackColor.IsEmpty Then Return cd.BackColor
            Dim ra As AxisData = Data.RowAx(r, False)
            If ra IsNot Nothing AndAlso Not ra.BackColor.IsEmpty Then Return ra.BackColor
            Dim ca As AxisData = Data.ColAx(c, False)
            If ca IsNot Nothing AndAlso Not ca.BackColor.IsEmpty Then Return ca.BackColor
            Dim alt As Color = _alt.ColorFor(r)
            If Not alt.IsEmpty Then Return alt
            If Not DefaultStyle.BackColor.IsEmpty Then Return DefaultStyle.BackColor
            Return Color.White
        End Function

        Friend Function EffectiveForeColor(ByVal r As Integer, ByVal c As Integer) As Color
            Dim cd As CellData = Data.GetData(r, c, False)
            If cd IsNot Nothing AndAlso Not cd.ForeColor.IsEmpty Then Return cd.ForeColor
            Dim ra As AxisData = Data.RowAx(r, False)
            If ra IsNot Nothing AndAlso Not ra.ForeColor.IsEmpty Then Return ra.ForeColor
            Dim ca As AxisData = Data.ColAx(c, False)
            If ca IsNot Nothing AndAlso Not ca.ForeColor.IsEmpty Then Return ca.ForeColor
            If Not DefaultStyle.ForeColor.IsEmpty Then Return DefaultStyle.ForeColor
            Return Color.Black
        End Function

        Friend Function EffectiveFont(ByVal r As Integer, ByVal c As Integer, ByVal fallback As Font) As Font
            Dim cd As CellData = Data.GetData(r, c, False)
            If cd IsNot Nothing AndAlso cd.Font IsNot Nothing Then Return cd.Font
            Dim ra As AxisData = Data.RowAx(r, False)
            If ra IsNot Nothing AndAlso ra.Font IsNot Nothing Then Return ra.Font
            Dim ca As AxisData = Data.ColAx(c, False)
            If ca IsNot Nothing AndAlso ca.Font IsNot Nothing Then Return ca.Font
            If DefaultStyle.Font IsNot Nothing Then Return DefaultStyle.Font
            If Owner IsNot Nothing Then
                Dim ns As NamedStyle = Owner.NamedStyles.Find(DefaultStyle.Parent)
                If ns IsNot Nothing AndAlso ns.Font IsNot Nothing Then Return ns.Font
            End If
            Return fallback
        End Function

        Friend Function EffectiveHAlign(ByVal r As Integer, ByVal c As Integer) As CellHorizontalAlignment
            Dim cd As CellData = Data.GetData(r, c, False)
            If cd IsNot Nothing AndAlso cd.HAlign IsNot Nothing Then Return CType(cd.HAlign, CellHorizontalAlignment)
            Dim ra As AxisData = Data.RowAx(r, False)
            If ra IsNot Nothing AndAlso ra.HAlign IsNot Nothing Then Return CType(ra.HAlign, CellHorizontalAlignment)
            Dim ca As AxisData = Data.ColAx(c, False)
            If ca IsNot Nothing AndAlso ca.HAlign IsNot Nothing Then Return CType(ca.HAlign, CellHorizontalAlignment)
            Return CellHorizontalAlignment.General
        End Function

        Friend Function EffectiveVAlign(ByVal r As Integer, ByVal c As Integer) As CellVerticalAlignment
            Dim cd As CellData = Data.GetData(r, c, False)
            If cd IsNot Nothing AndAlso cd.VAlign IsNot Nothing Then Return CType(cd.VAlign, CellVerticalAlignment)
            Dim ra As AxisData = Data.RowAx(r, False)
            If ra IsNot Nothing AndAlso ra.VAlign IsNot Nothing Then Return CType(ra.VAlign, CellVerticalAlignment)
            Dim ca As AxisData = Data.ColAx(c, False)
            If ca IsNot Nothing AndAlso ca.VAlign IsNot Nothing Then Return CType(ca.VAlign, CellVerticalAlignment)
            Return CellVerticalAlignment.Center
        End Function

        ' ---- rows and columns moved ----
        Public Sub AddRows(ByVal row As Integer, ByVal count As Integer)
            Data.InsertRows(row, count)
            RowHead.RowCount = Data.RowCount
            Invalidate()
        End Sub

        Public Sub RemoveRows(ByVal row As Integer, ByVal count As Integer)
            Data.RemoveRows(row, count)
            RowHead.RowCount = Data.RowCount
            If _activeRow >= Data.RowCount Then _activeRow = Math.Max(0, Data.RowCount - 1)
            Invalidate()
        End Sub

        Public Sub MoveRow(ByVal fromIndex As Integer, ByVal toIndex As Integer, ByVal moveStyles As Boolean)
            If fromIndex = toIndex Then Return
            If Math.Max(fromIndex, toIndex) >= Data.RowCount Then Return
            Dim d As Dictionary(Of Integer, CellData) = Data.Rows(fromIndex)
            Dim a As AxisData = Data.RowAxis(fromIndex)
            Data.Rows.RemoveAt(fromIndex) : Data.RowAxis.RemoveAt(fromIndex)
            Data.Rows.Insert(toIndex, d) : Data.RowAxis.Insert(toIndex, a)
            Invalidate()
        End Sub

        ''' <summary>
        ''' showIndicator is ignored, and the column's ShowSortIndicator and SortedAscending are
        ''' left unchanged, unlike FarPoint, which draws a sort indicator in the column header when
        ''' showIndicator is True.
        ''' </summary>
        Public Function SortRows(ByVal column As Integer, ByVal ascending As Boolean, ByVal showIndicator As Boolean) As Boolean
            Dim n As Integer = Data.RowCount
            Dim idx As New List(Of Integer)
            For i As Integer = 0 To n - 1 : idx.Add(i) : Next
            Dim keys(n - 1) As Object
            For i As Integer = 0 To n - 1 : keys(i) = GetValue(i, column) : Next
            Dim sorted As List(Of Integer) = idx.OrderBy(Function(i) keys(i), New ValueComparer).ThenBy(Function(i) i).ToList()
            If Not ascending Then sorted = idx.OrderByDescending(Function(i) keys(i), New ValueComparer).ThenBy(Function(i) i).ToList()
            Dim newRows As New List(Of Dictionary(Of Integer, CellData))
            Dim newAx As New List(Of AxisData)
            For Each i As Integer In sorted
                newRows.Add(Data.Rows(i)) : newAx.Add(Data.RowAxis(i))
            Next
            Data.Rows = newRows : Data.RowAxis = newAx
            Invalidate()
            Return True
        End Function

        Private Class ValueComparer
            Implements IComparer(Of Object)
            Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer(Of Object).Compare
                If x Is Nothing OrElse TypeOf x Is DBNull Then Return If(y Is Nothing OrElse TypeOf y Is DBNull, 0, -1)
                If y Is Nothing OrElse TypeOf y Is DBNull Then Return 1
                If IsNumeric(x) AndAlso IsNumeric(y) Then Return CDbl(x).CompareTo(CDbl(y))
                If TypeOf x Is Date AndAlso TypeOf y Is Date Then Return CDate(x).CompareTo(CDate(y))
                Return String.CompareOrdinal(x.ToString(), y.ToString())
            End Function
        End Class

        Public Sub ShowNotes(ByVal value As Boolean)
        End Sub

    End Class

    Public Class SheetViewCollection
        Inherits System.Collections.ObjectModel.Collection(Of SheetView)
        Friend Owner As FpSpread

        Friend Sub New(ByVal owner As FpSpread)
            Me.Owner = owner
        End Sub

        Public Sub AddRange(ByVal sheets() As SheetView)
            For Each s As SheetView In sheets
                Add(s)
            Next
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As SheetView)
            item.Owner = Owner
            MyBase.InsertItem(index, item)
            Owner.SheetChanged(item)
        End Sub

    End Class

    ''' <summary>A cell or a block of cells of a sheet or a header; reading gives the first cell, writing sets all.</summary>
    Public Class Cell
        Friend Sheet As SheetView
        Friend Store As CellStore
        Friend R1, C1, R2, C2 As Integer

        Friend Sub New(ByVal sheet As SheetView, ByVal store As CellStore, ByVal r1 As Integer, ByVal c1 As Integer, ByVal r2 As Integer, ByVal c2 As Integer)
            Me.Sheet = sheet : Me.Store = store
            Me.R1 = r1 : Me.C1 = c1 : Me.R2 = r2 : Me.C2 = c2
        End Sub

        Private ReadOnly Property IsData() As Boolean
            Get
                Return Store Is Sheet.Data
            End Get
        End Property

        Private Function First(ByVal create As Boolean) As CellData
            Return Store.GetData(R1, C1, create)
        End Function

        Private Sub Each_(ByVal act As Action(Of CellData))
            For r As Integer = R1 To R2
                For c As Integer = C1 To C2
                    act(Store.GetData(r, c, True))
                Next
            Next
            Sheet.Invalidate()
        End Sub

        Public ReadOnly Property Row() As Row
            Get
                Return New Row(Sheet, Store, R1)
            End Get
        End Property

        Public ReadOnly Property Column() As Column
            Get
                Return New Column(Sheet, Store, C1)
            End Get
        End Property

        Public Property Value() As Object
            Get
                Dim live As Object = Nothing
                If IsData AndAlso Sheet.Owner IsNot Nothing AndAlso Sheet.Owner.EditingValue(Sheet, R1, C1, live) Then Return live
                Dim cd As CellData = First(False)
                If cd Is Nothing Then Return Nothing
                Return cd.Value
            End Get
            Set(ByVal value As Object)
                Each_(Sub(cd) cd.Value = value)
                If IsData AndAlso Sheet.Owner IsNot Nothing Then Sheet.Owner.EditorSync(Sheet, R1, C1, R2, C2)
            End Set
        End Property

        Public Property Text() As String
            Get
                Dim ct As ICellType = Nothing
                If IsData Then ct = Sheet.EffectiveCellType(R1, C1)
                Return CellTypeBase.FormatValue(ct, Value)
            End Get
            Set(ByVal value As String)
                Dim ct As ICellType = Nothing
                If IsData Then ct = Sheet.EffectiveCellType(R1, C1)
                Me.Value = CellTypeBase.ParseText(ct, value)
            End Set
        End Property

        Public Property Tag() As Object
            Get
                Dim cd As CellData = First(False)
                Return If(cd Is Nothing, Nothing, cd.Tag)
            End Get
            Set(ByVal value As Object)
                Each_(Sub(cd) cd.Tag = value)
            End Set
        End Property

        Public Property Note() As String
            Get
                Dim cd As CellData = First(False)
                Return If(cd Is Nothing OrElse cd.Note Is Nothing, "", cd.Note)
            End Get
            Set(ByVal value As String)
                Each_(Sub(cd) cd.Note = value)
            End Set
        End Property

        Public Property Locked() As Boolean
            Get
                If IsData Then Return Sheet.EffectiveLocked(R1, C1)
                Return True
            End Get
            Set(ByVal value As Boolean)
                Each_(Sub(cd) cd.Locked = value)
            End Set
        End Property

        Public Property CellType() As ICellType
            Get
                Dim cd As CellData = First(False)
                Return If(cd Is Nothing, Nothing, cd.CellType)
            End Get
            Set(ByVal value As ICellType)
                Each_(Sub(cd) cd.CellType = value)
            End Set
        End Property

        Public Property BackColor() As Color
            Get
                If IsData Then Return Sheet.EffectiveBackColor(R1, C1)
                Dim cd As CellData = First(False)
                Return If(cd Is Nothing, Color.Empty, cd.BackColor)
            End Get
            Set(ByVal value As Color)
                Each_(Sub(cd) cd.BackColor = value)
            End Set
        End Property

        Public Property ForeColor() As Color
            Get
                If IsData Then Return Sheet.EffectiveForeColor(R1, C1)
                Dim cd As CellData = First(False)
                Return If(cd Is Nothing, Color.Empty, cd.ForeColor)
            End Get
            Set(ByVal value As Color)
                Each_(Sub(cd) cd.ForeColor = value)
            End Set
        End Property

        Public Property Font() As Font
            Get
                Dim cd As CellData = First(False)
                Return If(cd Is Nothing, Nothing, cd.Font)
            End Get
            Set(ByVal value As Font)
                Each_(Sub(cd) cd.Font = value)
            End Set
        End Property

        Public Property HorizontalAlignment() As CellHorizontalAlignment
            Get
                If IsData Then Return Sheet.EffectiveHAlign(R1, C1)
                Dim cd As CellData = First(False)
                Return If(cd Is Nothing OrElse cd.HAlign Is Nothing, CellHorizontalAlignment.Center, CType(cd.HAlign, CellHorizontalAlignment))
            End Get
            Set(ByVal value As CellHorizontalAlignment)
                Each_(Sub(cd) cd.HAlign = value)
            End Set
        End Property

        ''' <summary>
        ''' For header cells the getter always gives Center, even after the setter has stored a
        ''' value in VAlign, unlike FarPoint, which gives back the alignment that was set.
        ''' </summary>
        Public Property VerticalAlignment() As CellVerticalAlignment
            Get
                If IsData Then Return Sheet.EffectiveVAlign(R1, C1)
                Return CellVerticalAlignment.Center
            End Get
            Set(ByVal value As CellVerticalAlignment)
                Each_(Sub(cd) cd.VAlign = value)
            End Set
        End Property

        Public Property Border() As Object
            Get
                Dim cd As CellData = First(False)
                Return If(cd Is Nothing, Nothing, cd.Border)
            End Get
            Set(ByVal value As Object)
                Each_(Sub(cd) cd.Border = value)
            End Set
        End Property

        ''' <summary>
        ''' These three are held only on this Cell object. Cells(row, column) builds a new Cell on
        ''' every access, so a value set through one access is gone at the next, unlike FarPoint,
        ''' which stores these settings with the cell itself.
        ''' </summary>
        Public Property Renderer As Object
        Public Property Resizable As Boolean = True
        Public Property TabStop As Boolean = True

        Public ReadOnly Property RowCount() As Integer
            Get
                Return R2 - R1 + 1
            End Get
        End Property

        Public ReadOnly Property ColumnCount() As Integer
            Get
                Return C2 - C1 + 1
            End Get
        End Property
    End Class

    Public Class Cells
        Friend Sheet As SheetView
        Friend Store As CellStore

        Friend Sub New(ByVal sheet As SheetView, ByVal store As CellStore)
            Me.Sheet = sheet : Me.Store = store
        End Sub

        Default Public ReadOnly Property Item(ByVal row As Integer, ByVal column As Integer) As Cell
            Get
                Return New Cell(Sheet, Store, row, column, row, column)
            End Get
        End Property

        Public Function [Get](ByVal row As Integer, ByVal column As Integer) As Cell
            Return Item(row, column)
        End Function

    End Class

    ''' <summary>A column (or block of columns) of a sheet or a header.</summary>
    Public Class Column
        Friend Sheet As SheetView
        Friend Store As CellStore
        Friend C1, C2 As Integer
        Friend IsDefault As Boolean

        Friend Sub New(ByVal sheet As SheetView, ByVal store As CellStore, ByVal c1 As Integer, Optional ByVal c2 As Integer = -2)
            Me.Sheet = sheet : Me.Store = store : Me.C1 = c1 : Me.C2 = If(c2 = -2, c1, c2)
        End Sub

        Private Function Ax() As AxisData
            If IsDefault Then Return Store.DefaultCol
            Return Store.ColAx(C1, True)
        End Function

        Private Sub Each_(ByVal act As Action(Of AxisData))
            If IsDefault Then
                act(Store.DefaultCol)
            Else
                For c As Integer = C1 To C2
                    act(Store.ColAx(c, True))
                Next
            End If
            Sheet.Invalidate()
        End Sub

        Public ReadOnly Property Index() As Integer
            Get
                Return C1
            End Get
        End Property

        Public Property Width() As Single
            Get
                If IsDefault Then Return If(Store.DefaultCol.Size >= 0, Store.DefaultCol.Size, Store.DefaultColSize)
                Dim a As AxisData = Ax()
                Return If(a.Size >= 0, a.Size, If(Store.DefaultCol.Size >= 0, Store.DefaultCol.Size, Store.DefaultColSize))
            End Get
            Set(ByVal value As Single)
                Each_(Sub(a) a.Size = value)
            End Set
        End Property

        Public Property Visible() As Boolean
            Get
                Return Ax().Visible
            End Get
            Set(ByVal value As Boolean)
                Each_(Sub(a) a.Visible = value)
            End Set
        End Property

        Public Property Locked() As Boolean
            Get
                Dim a As AxisData = Ax()
                Return a.Locked IsNot Nothing AndAlso CBool(a.Locked)
            End Get
            Set(ByVal value As Boolean)
                Each_(Sub(a) a.Locked = value)
            End Set
        End Property

        Public Property CellType() As ICellType
            Get
                Return Ax().CellType
            End Get
            Set(ByVal value As ICellType)
                Each_(Sub(a) a.CellType = value)
            End Set
        End Property

        Public Property HorizontalAlignment() As CellHorizontalAlignment
            Get
                Dim a As AxisData = Ax()
                Return If(a.HAlign Is Nothing, CellHorizontalAlignment.General, CType(a.HAlign, CellHorizontalAlignment))
            End Get
            Set(ByVal value As CellHorizontalAlignment)
                Each_(Sub(a) a.HAlign = value)
            End Set
        End Property

        Public Property VerticalAlignment() As CellVerticalAlignment
            Get
                Dim a As AxisData = Ax()
                Return If(a.VAlign Is Nothing, CellVerticalAlignment.Center, CType(a.VAlign, CellVerticalAlignment))
            End Get
            Set(ByVal value As CellVerticalAlignment)
                Each_(Sub(a) a.VAlign = value)
            End Set
        End Property

        Public Property BackColor() As Color
            Get
                Return Ax().BackColor
            End Get
            Set(ByVal value As Color)
                Each_(Sub(a) a.BackColor = value)
            End Set
        End Property

        Public Property ForeColor() As Color
            Get
                Return Ax().ForeColor
            End Get
            Set(ByVal value As Color)
                Each_(Sub(a) a.ForeColor = value)
            End Set
        End Property

        Public Property Font() As Font
            Get
                Return Ax().Font
            End Get
            Set(ByVal value As Font)
                Each_(Sub(a) a.Font = value)
            End Set
        End Property

        Public Property Label() As String
            Get
                Return Sheet.ColumnHeader.Cells(Sheet.ColHead.RowCount - 1, C1).Text
            End Get
            Set(ByVal value As String)
                Sheet.ColumnHeader.Cells(Math.Max(0, Sheet.ColHead.RowCount - 1), C1).Text = value
            End Set
        End Property

        Public Property Tag() As Object
            Get
                Return Ax().Tag
            End Get
            Set(ByVal value As Object)
                Each_(Sub(a) a.Tag = value)
            End Set
        End Property

        Public Property Resizable() As Boolean
            Get
                Return Ax().Resizable
            End Get
            Set(ByVal value As Boolean)
                Each_(Sub(a) a.Resizable = value)
            End Set
        End Property

        Public Property AllowAutoSort() As Boolean
            Get
                Return Ax().AllowAutoSort
            End Get
            Set(ByVal value As Boolean)
                Each_(Sub(a) a.AllowAutoSort = value)
            End Set
        End Property

        Public Property ShowSortIndicator() As Boolean
            Get
                Return Ax().ShowSortIndicator
            End Get
            Set(ByVal value As Boolean)
                Each_(Sub(a) a.ShowSortIndicator = value)
            End Set
        End Property

        Public Property TabStop() As Boolean
            Get
                Return Ax().TabStop
            End Get
            Set(ByVal value As Boolean)
                Each_(Sub(a) a.TabStop = value)
            End Set
        End Property

        Public Property Border() As Object
            Get
                Return Ax().Border
            End Get
            Set(ByVal value As Object)
                Each_(Sub(a) a.Border = value)
            End Set
        End Property

        Public Property Renderer() As Object
            Get
                Return Ax().Renderer
            End Get
            Set(ByVal value As Object)
                Each_(Sub(a) a.Renderer = value)
            End Set
        End Property

    End Class

    Public Class Columns
        Friend Sheet As SheetView
        Friend Store As CellStore
        Private _default As Column

        Friend Sub New(ByVal sheet As SheetView, ByVal store As CellStore, ByVal isCols As Boolean)
            Me.Sheet = sheet : Me.Store = store
            _default = New Column(sheet, store, -1) With {.IsDefault = True}
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As Column
            Get
                Return New Column(Sheet, Store, index)
            End Get
        End Property

        Public Function [Get](ByVal index As Integer) As Column
            Return Item(index)
        End Function

        Public ReadOnly Property [Default]() As Column
            Get
                Return _default
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Store.ColumnCount
            End Get
        End Property
    End Class

    ''' <summary>A row (or block of rows) of a sheet or a header.</summary>
    Public Class Row
        Friend Sheet As SheetView
        Friend Store As CellStore
        Friend R1, R2 As Integer
        Friend IsDefault As Boolean

        Friend Sub New(ByVal sheet As SheetView, ByVal store As CellStore, ByVal r1 As Integer, Optional ByVal r2 As Integer = -2)
            Me.Sheet = sheet : Me.Store = store : Me.R1 = r1 : Me.R2 = If(r2 = -2, r1, r2)
        End Sub

        Private Function Ax() As AxisData
            If IsDefault Then Return Store.DefaultRow
            Dim a As AxisData = Store.RowAx(R1, True)
            Return a
        End Function

        Private Sub Each_(ByVal act As Action(Of AxisData))
            If IsDefault Then
                act(Store.DefaultRow)
            Else
                For r As Integer = R1 To R2
                    act(Store.RowAx(r, True))
                Next
            End If
            Sheet.Invalidate()
        End Sub

        Public ReadOnly Property Index() As Integer
            Get
                Return R1
            End Get
        End Property

        Public Property Height() As Single
            Get
                If IsDefault Then Return If(Store.DefaultRow.Size >= 0, Store.DefaultRow.Size, Store.DefaultRowSize)
                Dim a As AxisData = Store.RowAx(R1, False)
                If a IsNot Nothing AndAlso a.Size >= 0 Then Return a.Size
                Return If(Store.DefaultRow.Size >= 0, Store.DefaultRow.Size, Store.DefaultRowSize)
            End Get
            Set(ByVal value As Single)
                Each_(Sub(a) a.Size = value)
            End Set
        End Property

        Public Property Visible() As Boolean
            Get
                Dim a As AxisData = Store.RowAx(R1, False)
                Return a Is Nothing OrElse a.Visible
            End Get
            Set(ByVal value As Boolean)
                Each_(Sub(a) a.Visible = value)
            End Set
        End Property

        Public Property Locked() As Boolean
            Get
                Dim a As AxisData = Store.RowAx(R1, False)
                Return a IsNot Nothing AndAlso a.Locked IsNot Nothing AndAlso CBool(a.Locked)
            End Get
            Set(ByVal value As Boolean)
                Each_(Sub(a) a.Locked = value)
            End Set
        End Property

        Public Property CellType() As ICellType
            Get
                Dim a As AxisData = Store.RowAx(R1, False)
                Return If(a Is Nothing, Nothing, a.CellType)
            End Get
            Set(ByVal value As ICellType)
                Each_(Sub(a) a.CellType = value)
            End Set
        End Property

        Public Property BackColor() As Color
            Get
                Dim a As AxisData = Store.RowAx(R1, False)
                Return If(a Is Nothing, Color.Empty, a.BackColor)
            End Get
            Set(ByVal value As Color)
                Each_(Sub(a) a.BackColor = value)
            End Set
        End Property

        Public Property ForeColor() As Color
            Get
                Dim a As AxisData = Store.RowAx(R1, False)
                Return If(a Is Nothing, Color.Empty, a.ForeColor)
            End Get
            Set(ByVal value As Color)
                Each_(Sub(a) a.ForeColor = value)
            End Set
        End Property

        Public Property Font() As Font
            Get
                Dim a As AxisData = Store.RowAx(R1, False)
                Return If(a Is Nothing, Nothing, a.Font)
            End Get
            Set(ByVal value As Font)
                Each_(Sub(a) a.Font = value)
            End Set
        End Property

        Public Property HorizontalAlignment() As CellHorizontalAlignment
            Get
                Dim a As AxisData = Store.RowAx(R1, False)
                Return If(a Is Nothing OrElse a.HAlign Is Nothing, CellHorizontalAlignment.General, CType(a.HAlign, CellHorizontalAlignment))
            End Get
            Set(ByVal value As CellHorizontalAlignment)
                Each_(Sub(a) a.HAlign = value)
            End Set
        End Property

        Public Property VerticalAlignment() As CellVerticalAlignment
            Get
                Dim a As AxisData = Store.RowAx(R1, False)
                Return If(a Is Nothing OrElse a.VAlign Is Nothing, CellVerticalAlignment.Center, CType(a.VAlign, CellVerticalAlignment))
            End Get
            Set(ByVal value As CellVerticalAlignment)
                Each_(Sub(a) a.VAlign = value)
            End Set
        End Property

        Public Property Resizable() As Boolean
            Get
                Return Ax().Resizable
            End Get
            Set(ByVal value As Boolean)
                Each_(Sub(a) a.Resizable = value)
            End Set
        End Property

        Public Property Tag() As Object
            Get
                Dim a As AxisData = Store.RowAx(R1, False)
                Return If(a Is Nothing, Nothing, a.Tag)
            End Get
            Set(ByVal value As Object)
                Each_(Sub(a) a.Tag = value)
            End Set
        End Property

        Public Property Label() As String
            Get
                Return Sheet.RowHeader.Cells(R1, 0).Text
            End Get
            Set(ByVal value As String)
                Sheet.RowHeader.Cells(R1, 0).Text = value
            End Set
        End Property

        Public Property Border() As Object
            Get
                Return Ax().Border
            End Get
            Set(ByVal value As Object)
                Each_(Sub(a) a.Border = value)
            End Set
        End Property

        Public Property Renderer() As Object
            Get
                Return Ax().Renderer
            End Get
            Set(ByVal value As Object)
                Each_(Sub(a) a.Renderer = value)
            End Set
        End Property
    End Class

    Public Class Rows
        Friend Sheet As SheetView
        Friend Store As CellStore
        Private _default As Row

        Friend Sub New(ByVal sheet As SheetView, ByVal store As CellStore, ByVal dummy As Boolean)
            Me.Sheet = sheet : Me.Store = store
            _default = New Row(sheet, store, -1) With {.IsDefault = True}
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As Row
            Get
                Return New Row(Sheet, Store, index)
            End Get
        End Property

        Public ReadOnly Property [Default]() As Row
            Get
                Return _default
            End Get
        End Property
    End Class

    ''' <summary>The column header area above the data.</summary>
    Public Class ColumnHeader
        Friend Sheet As SheetView
        Private _cells As Cells
        Private _rows As Rows
        Private _cols As Columns

        Friend Sub New(ByVal sheet As SheetView)
            Me.Sheet = sheet
            _cells = New Cells(sheet, sheet.ColHead)
            _rows = New Rows(sheet, sheet.ColHead, False)
            _cols = New Columns(sheet, sheet.ColHead, True)
        End Sub

        Public Property Visible As Boolean = True
        Public Property AutoText As HeaderAutoText = HeaderAutoText.Letters
        Public Property DefaultStyle As New StyleInfo

        Public ReadOnly Property Cells() As Cells
            Get
                Return _cells
            End Get
        End Property

        Public ReadOnly Property Rows() As Rows
            Get
                Return _rows
            End Get
        End Property

        Public ReadOnly Property Columns() As Columns
            Get
                Return _cols
            End Get
        End Property

        Public Property RowCount() As Integer
            Get
                Return Sheet.ColHead.RowCount
            End Get
            Set(ByVal value As Integer)
                Sheet.ColHead.RowCount = value
                Sheet.Invalidate()
            End Set
        End Property
    End Class

    ''' <summary>The row header area left of the data.</summary>
    Public Class RowHeader
        Friend Sheet As SheetView
        Private _cells As Cells
        Private _rows As Rows
        Private _cols As Columns

        Friend Sub New(ByVal sheet As SheetView)
            Me.Sheet = sheet
            _cells = New Cells(sheet, sheet.RowHead)
            _rows = New Rows(sheet, sheet.RowHead, False)
            _cols = New Columns(sheet, sheet.RowHead, True)
        End Sub

        Public Property Visible As Boolean = True
        Public Property AutoText As HeaderAutoText = HeaderAutoText.Numbers
        Public Property DefaultStyle As New StyleInfo

        Public ReadOnly Property Cells() As Cells
            Get
                Return _cells
            End Get
        End Property

        Public ReadOnly Property Rows() As Rows
            Get
                Return _rows
            End Get
        End Property

        Public ReadOnly Property Columns() As Columns
            Get
                Return _cols
            End Get
        End Property

        Public Property ColumnCount() As Integer
            Get
                Return Sheet.RowHead.ColumnCount
            End Get
            Set(ByVal value As Integer)
                Sheet.RowHead.ColumnCount = value
                Sheet.Invalidate()
            End Set
        End Property
    End Class

    ''' <summary>Alternating row styles: AlternatingRows(0) is the first row of each pair, (1) the second.</summary>
    Public Class AlternatingRows
        Friend Sheet As SheetView
        Private ReadOnly _items As New List(Of AlternatingRow)

        Friend Sub New(ByVal sheet As SheetView)
            Me.Sheet = sheet
            _items.Add(New AlternatingRow(sheet)) : _items.Add(New AlternatingRow(sheet))
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As AlternatingRow
            Get
                While _items.Count <= index
                    _items.Add(New AlternatingRow(Sheet))
                End While
                Return _items(index)
            End Get
        End Property

        Friend Function ColorFor(ByVal r As Integer) As Color
            Dim a As AlternatingRow = _items(r Mod _items.Count)
            Return a.BackColor
        End Function
    End Class

    Public Class AlternatingRow
        Private _sheet As SheetView
        Private _back As Color = Color.Empty
        Friend Sub New(ByVal sheet As SheetView)
            _sheet = sheet
        End Sub
        Public Property BackColor() As Color
            Get
                Return _back
            End Get
            Set(ByVal value As Color)
                _back = value
                _sheet.Invalidate()
            End Set
        End Property
        ''' <summary>
        ''' This ForeColor is stored but never read, because EffectiveForeColor does not consult
        ''' AlternatingRows. Alternating rows therefore change only the back colour in this stub,
        ''' unlike FarPoint, which also applies the alternating fore colour.
        ''' </summary>
        Public Property ForeColor As Color = Color.Empty
    End Class

    ''' <summary>A set of style settings (font, colours, alignment, cell type, lock, border, renderer).</summary>
    Public Class StyleInfo
        Private _halign As CellHorizontalAlignment = CellHorizontalAlignment.General
        Private _locked As Boolean
        Friend HorizontalAlignmentSet As Boolean
        Friend LockedSet As Boolean

        Public Property Name As String
        Public Property Parent As String
        Public Property Font As Font
        Public Property BackColor As Color = Color.Empty
        Public Property ForeColor As Color = Color.Empty
        Public Property CellType As ICellType
        Public Property Renderer As Object
        Public Property Border As Object
        Public Property VerticalAlignment As CellVerticalAlignment = CellVerticalAlignment.Center
        Public Property TabStop As Boolean = True

        Public Property HorizontalAlignment() As CellHorizontalAlignment
            Get
                Return _halign
            End Get
            Set(ByVal value As CellHorizontalAlignment)
                _halign = value : HorizontalAlignmentSet = True
            End Set
        End Property

        Public Property Locked() As Boolean
            Get
                Return _locked
            End Get
            Set(ByVal value As Boolean)
                _locked = value : LockedSet = True
            End Set
        End Property
    End Class

    ''' <summary>A style with a name, kept in FpSpread.NamedStyles and named by DefaultStyle.Parent.</summary>
    Public Class NamedStyle
        Inherits StyleInfo

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String)
            Me.Name = name
        End Sub

        Public Sub New(ByVal name As String, ByVal parent As String)
            Me.Name = name : Me.Parent = parent
        End Sub
    End Class

    Public Class NamedStyleCollection
        Inherits System.Collections.ObjectModel.Collection(Of NamedStyle)

        Public Overloads Function Add(ByVal style As NamedStyle) As Integer
            Dim old As NamedStyle = Find(style.Name)
            If old IsNot Nothing Then Remove(old)
            MyBase.Add(style)
            Return Count - 1
        End Function

        Public Function Find(ByVal name As String) As NamedStyle
            If name Is Nothing Then Return Nothing
            For Each s As NamedStyle In Me
                If s.Name = name Then Return s
            Next
            Return Nothing
        End Function

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As NamedStyle
            Get
                Return Find(name)
            End Get
        End Property
    End Class

    Public Class GridLine
        Public Sub New(ByVal type As GridLineType)
            Me.Type = type
        End Sub
        Public Sub New(ByVal type As GridLineType, ByVal color As Color)
            Me.Type = type : Me.Color = color
        End Sub
        Public Property Type As GridLineType
        Public Property Color As Color = Color.LightGray
    End Class

End Namespace

Namespace Global.FarPoint.Win.Spread.Model

    Public Enum SelectionPolicy
        [Single] = 0
        Range = 1
        MultiRange = 2
    End Enum

End Namespace
