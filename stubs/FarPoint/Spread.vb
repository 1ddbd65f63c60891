' Stand-in for FarPoint Spread for Windows Forms: the grid control FarPoint.Win.Spread.FpSpread.
' A WinForms control that holds sheets (Sheet.vb), paints headers, cells and borders, lets the
' user move between cells with the mouse and keys, edits a cell through a TextBox or combo
' editor of its cell type, presses cell buttons, ticks check boxes, and raises the events the
' forms handle. Called members only.
Imports System.Drawing
Imports System.Windows.Forms
Imports FarPoint.Win.Spread.CellType

Namespace Global.FarPoint.Win.Spread

    <System.ComponentModel.ToolboxItem(True)>
    Public Class FpSpread
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Public Event ButtonClicked As EditorNotifyEventHandler
        Public Event EditChange As EditorNotifyEventHandler
        Public Event ComboSelChange As EditorNotifyEventHandler
        Public Event EditModeOn As EventHandler
        Public Event EditModeOff As EventHandler
        Public Event LeaveCell As LeaveCellEventHandler
        Public Event EnterCell As EnterCellEventHandler
        Public Event CellClick As CellClickEventHandler
        Public Event CellDoubleClick As CellClickEventHandler
        Public Event Change As ChangeEventHandler

        Private ReadOnly _sheets As SheetViewCollection
        Private _activeSheetIndex As Integer
        Private ReadOnly _namedStyles As New NamedStyleCollection
        Private ReadOnly _maps As New Dictionary(Of InputMapMode, InputMap)
        Private ReadOnly _vbar As New VScrollBar
        Private ReadOnly _hbar As New HScrollBar
        Private _topRow As Integer
        Private _leftCol As Integer
        Private _editor As Control
        Private _editRow As Integer = -1
        Private _editCol As Integer = -1
        Private _editStartText As String
        Private _inEdit As Boolean
        Private _layoutBusy As Boolean
        Private _barsDirty As Boolean = True
        Private _borderStyle As BorderStyle = BorderStyle.Fixed3D

        Public Sub New()
            _sheets = New SheetViewCollection(Me)
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.Selectable Or ControlStyles.ResizeRedraw, True)
            TabStop = True
            BackColor = SystemColors.Control
            _vbar.Dock = DockStyle.Right : _hbar.Dock = DockStyle.Bottom
            _vbar.Visible = False : _hbar.Visible = False
            _vbar.TabStop = False : _hbar.TabStop = False
            Controls.Add(_vbar) : Controls.Add(_hbar)
            AddHandler _vbar.ValueChanged, Sub()
                                               _topRow = _vbar.Value
                                               If Not _layoutBusy Then PlaceEditor() : Invalidate()
                                           End Sub
            AddHandler _hbar.ValueChanged, Sub()
                                               _leftCol = _hbar.Value
                                               If Not _layoutBusy Then PlaceEditor() : Invalidate()
                                           End Sub
            _maps(InputMapMode.WhenFocused) = New InputMap
            _maps(InputMapMode.WhenAncestorOfFocused) = New InputMap
        End Sub

        ' ---- properties the forms set ----
        Public Property HorizontalScrollBarPolicy As ScrollBarPolicy = ScrollBarPolicy.AsNeeded
        Public Property VerticalScrollBarPolicy As ScrollBarPolicy = ScrollBarPolicy.AsNeeded
        ''' <summary>
        ''' Text tip policy and delay are only stored, and this stub never shows a tip, unlike the
        ''' library, which pops up a cell's text when the policy allows.
        ''' </summary>
        Public Property TextTipPolicy As TextTipPolicy = TextTipPolicy.Off
        Public Property TextTipDelay As Integer = 500
        Public Property EditModeReplace As Boolean
        Public Property EditModePermanent As Boolean
        ''' <summary>
        ''' The stored width is never applied to the vertical bar, which keeps the system width,
        ''' unlike the library, where this property sizes the vertical scroll bar.
        ''' </summary>
        Public Property VerticalScrollBarWidth As Integer = SystemInformation.VerticalScrollBarWidth
        Public Property ProcessTabKey As Boolean = True

        Public Property BorderStyle() As BorderStyle
            Get
                Return _borderStyle
            End Get
            Set(ByVal value As BorderStyle)
                _borderStyle = value : Invalidate()
            End Set
        End Property

        Public ReadOnly Property Sheets() As SheetViewCollection
            Get
                Return _sheets
            End Get
        End Property

        Public ReadOnly Property NamedStyles() As NamedStyleCollection
            Get
                Return _namedStyles
            End Get
        End Property

        Public Property ActiveSheet() As SheetView
            Get
                If _sheets.Count = 0 Then _sheets.Add(New SheetView)
                If _activeSheetIndex >= _sheets.Count Then _activeSheetIndex = 0
                Return _sheets(_activeSheetIndex)
            End Get
            Set(ByVal value As SheetView)
                Dim i As Integer = _sheets.IndexOf(value)
                If i < 0 Then _sheets.Add(value) : i = _sheets.Count - 1
                _activeSheetIndex = i : Invalidate()
            End Set
        End Property

        Public ReadOnly Property EditingControl() As Control
            Get
                Return _editor
            End Get
        End Property

        Public Property EditMode() As Boolean
            Get
                Return _inEdit
            End Get
            Set(ByVal value As Boolean)
                If value AndAlso Not _inEdit Then
                    StartEdit(Nothing)
                ElseIf Not value AndAlso _inEdit Then
                    StopCellEditing()
                End If
            End Set
        End Property

        Public Function GetInputMap(ByVal mode As InputMapMode) As InputMap
            Return _maps(mode)
        End Function

        Public Sub SetCursor(ByVal type As CursorType, ByVal cursor As Cursor)
            ' Only the Normal and DefaultCellArea cursor types are applied, as the control's one
            ' cursor; any other type is dropped, unlike the library, which keeps a separate cursor
            ' for each area such as headers and resize edges.
            If type = CursorType.Normal OrElse type = CursorType.DefaultCellArea Then Me.Cursor = cursor
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            Invalidate()
        End Sub

        Friend Sub SheetChanged(ByVal sheet As SheetView)
            If _inEdit AndAlso sheet Is ActiveSheet AndAlso (_editRow >= sheet.RowCount OrElse _editCol >= sheet.ColumnCount) Then EndEdit(False)
            If _layoutBusy Then Return
            _barsDirty = True
            If IsHandleCreated Then Invalidate()
        End Sub

        ''' <summary>While a cell is edited, the code reads what the user has typed so far.</summary>
        Friend Function EditingValue(ByVal s As SheetView, ByVal r As Integer, ByVal c As Integer, ByRef value As Object) As Boolean
            If Not _inEdit OrElse _editor Is Nothing OrElse s IsNot ActiveSheet OrElse r <> _editRow OrElse c <> _editCol Then Return False
            If _editor.Text = _editStartText Then Return False
            Dim ct As ICellType = s.EffectiveCellType(r, c)
            value = CellTypeBase.ParseText(ct, _editor.Text)
            Return True
        End Function

        ''' <summary>A value the code writes into the cell being edited shows in its editor.</summary>
        Friend Sub EditorSync(ByVal s As SheetView, ByVal r1 As Integer, ByVal c1 As Integer, ByVal r2 As Integer, ByVal c2 As Integer)
            If Not _inEdit OrElse _editor Is Nothing OrElse s IsNot ActiveSheet Then Return
            If _editRow < r1 OrElse _editRow > r2 OrElse _editCol < c1 OrElse _editCol > c2 Then Return
            Dim ct As ICellType = s.EffectiveCellType(_editRow, _editCol)
            Dim v As Object = s.Data.GetData(_editRow, _editCol, False)?.Value
            Dim t As String = EditText(ct, v)
            Dim cb As ComboBox = TryCast(_editor, ComboBox)
            If cb IsNot Nothing AndAlso cb.DropDownStyle = ComboBoxStyle.DropDownList Then
                cb.SelectedIndex = cb.Items.IndexOf(t)
            Else
                _editor.Text = t
            End If
            _editStartText = _editor.Text
        End Sub

        Private Shared Function EditText(ByVal ct As ICellType, ByVal value As Object) As String
            If TypeOf ct Is NumberCellType AndAlso value IsNot Nothing AndAlso Not TypeOf value Is DBNull AndAlso IsNumeric(value) Then
                Return CDbl(value).ToString("0.##########", Globalization.CultureInfo.InvariantCulture)
            End If
            Return CellTypeBase.FormatValue(ct, value)
        End Function

        Friend Sub Recalculate(ByVal sheet As SheetView)
        End Sub

        Friend Function StopCellEditing() As Boolean
            If Not _inEdit Then Return False
            EndEdit(True)
            Return True
        End Function

        ' ---- showing rows and columns ----
        Public Sub ShowRow(ByVal sheetIndex As Integer, ByVal row As Integer, ByVal position As VerticalPosition)
            ' The first argument is ignored and the active sheet's single view is always scrolled,
            ' unlike the library, where this argument chooses the row viewport.
            If row < 0 Then Return
            Dim s As SheetView = ActiveSheet
            If position = VerticalPosition.Top Then
                _topRow = Math.Max(0, row)
            ElseIf position = VerticalPosition.Bottom OrElse position = VerticalPosition.Nearest Then
                EnsureVisible(row, -1)
            Else
                _topRow = Math.Max(0, row - VisibleRowCount() \ 2)
            End If
            SyncBars()
            Invalidate()
        End Sub

        Public Sub ShowColumn(ByVal sheetIndex As Integer, ByVal column As Integer, ByVal position As HorizontalPosition)
            If column < 0 Then Return
            Dim s As SheetView = ActiveSheet
            If position = HorizontalPosition.Left Then
                _leftCol = Math.Max(s.FrozenColumnCount, column)
            Else
                EnsureVisible(-1, column)
            End If
            SyncBars()
            Invalidate()
        End Sub

        Public Sub ShowCell(ByVal viewportRow As Integer, ByVal viewportColumn As Integer, ByVal row As Integer, ByVal column As Integer, ByVal vPosition As VerticalPosition, ByVal hPosition As HorizontalPosition)
            ' Both viewport indices are dropped, so the one view of the active sheet is scrolled,
            ' unlike the library, which scrolls the viewport they name.
            ShowRow(0, row, vPosition)
            ShowColumn(0, column, hPosition)
        End Sub

        ' ================= layout =================
        Private Function ColHeaderHeight(ByVal s As SheetView) As Integer
            If Not s.ColumnHeader.Visible Then Return 0
            Dim h As Single = 0
            For r As Integer = 0 To s.ColHead.RowCount - 1
                h += s.ColHead.RowSize(r)
            Next
            Return CInt(h)
        End Function

        Private Function RowHeaderWidth(ByVal s As SheetView) As Integer
            If Not s.RowHeader.Visible Then Return 0
            Dim w As Single = 0
            For c As Integer = 0 To s.RowHead.ColumnCount - 1
                w += s.RowHead.ColSize(c)
            Next
            Return CInt(w)
        End Function

        Private ReadOnly Property Inner() As Rectangle
            Get
                Dim r As Rectangle = ClientRectangle
                If _borderStyle <> BorderStyle.None Then r.Inflate(-2, -2)
                If _vbar.Visible Then r.Width -= _vbar.Width
                If _hbar.Visible Then r.Height -= _hbar.Height
                Return r
            End Get
        End Property

        ''' <summary>Rows shown from top to bottom, from the scroll position.</summary>
        Private Iterator Function VisibleRows(ByVal s As SheetView) As IEnumerable(Of Integer)
            ' Every row from the scroll position down is laid out, with no frozen rows held at the
            ' top, unlike the library, which keeps frozen rows fixed while the rest scroll.
            For r As Integer = Math.Max(_topRow, 0) To s.RowCount - 1
                Yield r
            Next
        End Function

        Private Iterator Function VisibleCols(ByVal s As SheetView) As IEnumerable(Of Integer)
            For c As Integer = 0 To Math.Min(s.FrozenColumnCount, s.ColumnCount) - 1
                Yield c
            Next
            For c As Integer = Math.Max(_leftCol, s.FrozenColumnCount) To s.ColumnCount - 1
                Yield c
            Next
        End Function

        ''' <summary>Screen x of each shown column (column -> left, width).</summary>
        Private Function ColLayout(ByVal s As SheetView) As List(Of Integer())
            Dim list As New List(Of Integer())
            Dim inn As Rectangle = Inner
            Dim x As Integer = inn.Left + RowHeaderWidth(s)
            For Each c As Integer In VisibleCols(s)
                Dim w As Integer = CInt(s.Data.ColSize(c))
                If w <= 0 Then Continue For
                list.Add(New Integer() {c, x, w})
                x += w
                If x > inn.Right Then Exit For
            Next
            Return list
        End Function

        Private Function RowLayout(ByVal s As SheetView) As List(Of Integer())
            Dim list As New List(Of Integer())
            Dim inn As Rectangle = Inner
            Dim y As Integer = inn.Top + ColHeaderHeight(s)
            For Each r As Integer In VisibleRows(s)
                Dim h As Integer = CInt(s.Data.RowSize(r))
                If h <= 0 Then Continue For
                list.Add(New Integer() {r, y, h})
                y += h
                If y > inn.Bottom Then Exit For
            Next
            Return list
        End Function

        Private Function VisibleRowCount() As Integer
            Return Math.Max(1, RowLayout(ActiveSheet).Count - 1)
        End Function

        ''' <summary>The screen rectangle of a data cell, or Empty when not shown.</summary>
        Friend Function CellRect(ByVal s As SheetView, ByVal row As Integer, ByVal col As Integer) As Rectangle
            Dim cl As Integer() = ColLayout(s).Find(Function(a) a(0) = col)
            Dim rl As Integer() = RowLayout(s).Find(Function(a) a(0) = row)
            If cl Is Nothing OrElse rl Is Nothing Then Return Rectangle.Empty
            Return New Rectangle(cl(1), rl(1), cl(2), rl(2))
        End Function

        Private Enum Area
            None
            Corner
            ColHeader
            RowHeader
            Cells
        End Enum

        Private Function HitTest(ByVal pt As Point, ByRef row As Integer, ByRef col As Integer) As Area
            Dim s As SheetView = ActiveSheet
            Dim inn As Rectangle = Inner
            row = -1 : col = -1
            If Not inn.Contains(pt) Then Return Area.None
            Dim chh As Integer = ColHeaderHeight(s), rhw As Integer = RowHeaderWidth(s)
            For Each c As Integer() In ColLayout(s)
                If pt.X >= c(1) AndAlso pt.X < c(1) + c(2) Then col = c(0)
            Next
            For Each r As Integer() In RowLayout(s)
                If pt.Y >= r(1) AndAlso pt.Y < r(1) + r(2) Then row = r(0)
            Next
            If pt.Y < inn.Top + chh Then
                If pt.X < inn.Left + rhw Then Return Area.Corner
                Return If(col >= 0, Area.ColHeader, Area.None)
            End If
            If pt.X < inn.Left + rhw Then Return If(row >= 0, Area.RowHeader, Area.None)
            If row < 0 OrElse col < 0 Then Return Area.None
            Return Area.Cells
        End Function

        Private Sub EnsureVisible(ByVal row As Integer, ByVal col As Integer)
            Dim s As SheetView = ActiveSheet
            Dim inn As Rectangle = Inner
            If row >= 0 Then
                If row < _topRow Then _topRow = row
                Dim guard As Integer = 0
                Do
                    Dim lay As List(Of Integer()) = RowLayout(s)
                    Dim found As Integer() = lay.Find(Function(a) a(0) = row)
                    If found IsNot Nothing AndAlso found(1) + found(2) <= inn.Bottom Then Exit Do
                    If _topRow >= row OrElse guard > s.RowCount Then Exit Do
                    _topRow += 1 : guard += 1
                Loop
            End If
            If col >= s.FrozenColumnCount AndAlso col >= 0 Then
                If col < _leftCol Then _leftCol = col
                Dim guard As Integer = 0
                Do
                    Dim lay As List(Of Integer()) = ColLayout(s)
                    Dim found As Integer() = lay.Find(Function(a) a(0) = col)
                    If found IsNot Nothing AndAlso found(1) + found(2) <= inn.Right Then Exit Do
                    If _leftCol >= col OrElse guard > s.ColumnCount Then Exit Do
                    _leftCol += 1 : guard += 1
                Loop
            End If
            SyncBars()
        End Sub

        Private Sub SyncBars()
            _layoutBusy = True
            Try
                If _vbar.Visible Then _vbar.Value = Math.Max(_vbar.Minimum, Math.Min(_vbar.Maximum, _topRow))
                If _hbar.Visible Then _hbar.Value = Math.Max(_hbar.Minimum, Math.Min(_hbar.Maximum, _leftCol))
            Finally
                _layoutBusy = False
            End Try
            PlaceEditor()
        End Sub

        Private Sub UpdateScrollBars()
            If _sheets.Count = 0 Then Return
            Dim s As SheetView = ActiveSheet
            Dim cr As Rectangle = ClientRectangle
            Dim totalH As Single = ColHeaderHeight(s), totalW As Single = RowHeaderWidth(s)
            For r As Integer = 0 To s.RowCount - 1 : totalH += s.Data.RowSize(r) : Next
            For c As Integer = 0 To s.ColumnCount - 1 : totalW += s.Data.ColSize(c) : Next
            Dim needV As Boolean = totalH > cr.Height - 4
            Dim needH As Boolean = totalW > cr.Width - 4
            Dim showV As Boolean = VerticalScrollBarPolicy = ScrollBarPolicy.Always OrElse (VerticalScrollBarPolicy = ScrollBarPolicy.AsNeeded AndAlso needV)
            Dim showH As Boolean = HorizontalScrollBarPolicy = ScrollBarPolicy.Always OrElse (HorizontalScrollBarPolicy = ScrollBarPolicy.AsNeeded AndAlso needH)
            _layoutBusy = True
            Try
                _vbar.Visible = showV : _hbar.Visible = showH
                _vbar.Minimum = 0 : _vbar.Maximum = Math.Max(0, s.RowCount - 1)
                _vbar.LargeChange = Math.Max(1, VisibleRowCount()) : _vbar.SmallChange = 1
                _hbar.Minimum = s.FrozenColumnCount : _hbar.Maximum = Math.Max(s.FrozenColumnCount, s.ColumnCount - 1)
                _hbar.LargeChange = 1 : _hbar.SmallChange = 1
                If _topRow > _vbar.Maximum Then _topRow = _vbar.Maximum
                If _leftCol > _hbar.Maximum Then _leftCol = _hbar.Maximum
                If _vbar.Visible Then _vbar.Value = Math.Max(_vbar.Minimum, Math.Min(_vbar.Maximum, _topRow))
                If _hbar.Visible Then _hbar.Value = Math.Max(_hbar.Minimum, Math.Min(_hbar.Maximum, _leftCol))
            Finally
                _layoutBusy = False
            End Try
        End Sub

        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            MyBase.OnHandleCreated(e)
            UpdateScrollBars()
        End Sub

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            UpdateScrollBars()
            PlaceEditor()
        End Sub

        ' ================= painting =================
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            If _barsDirty Then
                _barsDirty = False
                UpdateScrollBars()
                PlaceEditor()
            End If
            Dim g As Graphics = e.Graphics
            Dim s As SheetView = ActiveSheet
            Dim inn As Rectangle = Inner
            g.Clear(SystemColors.ControlDark)
            Dim cols As List(Of Integer()) = ColLayout(s)
            Dim rows As List(Of Integer()) = RowLayout(s)
            Dim chh As Integer = ColHeaderHeight(s), rhw As Integer = RowHeaderWidth(s)
            Dim gridPen As New Pen(Color.FromArgb(208, 215, 229))
            g.SetClip(inn)

            ' data cells
            For Each r As Integer() In rows
                For Each c As Integer() In cols
                    Dim rc As New Rectangle(c(1), r(1), c(2), r(2))
                    PaintCell(g, s, r(0), c(0), rc)
                    g.DrawLine(gridPen, rc.Left, rc.Bottom - 1, rc.Right - 1, rc.Bottom - 1)
                    g.DrawLine(gridPen, rc.Right - 1, rc.Top, rc.Right - 1, rc.Bottom - 1)
                    Dim b As Object = CellBorder(s, r(0), c(0))
                    If TypeOf b Is FarPoint.Win.LineBorder Then CType(b, FarPoint.Win.LineBorder).Draw(g, rc)
                Next
            Next

            ' column header
            If chh > 0 Then
                Dim y As Integer = inn.Top
                For hr As Integer = 0 To s.ColHead.RowCount - 1
                    Dim h As Integer = CInt(s.ColHead.RowSize(hr))
                    For Each c As Integer() In cols
                        Dim cd As CellData = s.ColHead.GetData(hr, c(0), False)
                        Dim rc As New Rectangle(c(1), y, c(2), h)
                        Dim text As String = If(cd Is Nothing OrElse cd.Value Is Nothing, HeaderAutoLabel(s.ColumnHeader.AutoText, c(0), True), Convert.ToString(cd.Value))
                        Dim rend As Object = s.ColHead.RowAx(hr, False)?.Renderer
                        Dim hfore As Color = If(cd IsNot Nothing, cd.ForeColor, Color.Empty)
                        If hfore.IsEmpty AndAlso s.ColHead.ColAx(c(0), False) IsNot Nothing Then hfore = s.ColHead.ColAx(c(0), False).ForeColor
                        If hfore.IsEmpty Then hfore = If(s.ColumnHeader.DefaultStyle.ForeColor.IsEmpty, Color.Black, s.ColumnHeader.DefaultStyle.ForeColor)
                        PaintHeader(g, rc, text, rend, hfore, If(cd IsNot Nothing AndAlso cd.HAlign IsNot Nothing, CType(cd.HAlign, CellHorizontalAlignment), CellHorizontalAlignment.Center))
                    Next
                    y += h
                Next
            End If

            ' row header
            If rhw > 0 Then
                For Each r As Integer() In rows
                    Dim x As Integer = inn.Left
                    For hc As Integer = 0 To s.RowHead.ColumnCount - 1
                        Dim w As Integer = CInt(s.RowHead.ColSize(hc))
                        Dim cd As CellData = s.RowHead.GetData(r(0), hc, False)
                        Dim text As String = If(cd Is Nothing OrElse cd.Value Is Nothing, HeaderAutoLabel(s.RowHeader.AutoText, r(0), False), Convert.ToString(cd.Value))
                        Dim rend As Object = s.RowHead.ColAx(hc, False)?.Renderer
                        PaintHeader(g, New Rectangle(x, r(1), w, r(2)), text, rend, If(s.RowHeader.DefaultStyle.ForeColor.IsEmpty, Color.Black, s.RowHeader.DefaultStyle.ForeColor), CellHorizontalAlignment.Center)
                        x += w
                    Next
                Next
            End If

            ' corner
            If chh > 0 AndAlso rhw > 0 Then
                PaintHeader(g, New Rectangle(inn.Left, inn.Top, rhw, chh), "", s.SheetCornerStyle.Renderer, Color.Black, CellHorizontalAlignment.Center)
            End If

            ' active cell
            If s.RowCount > 0 AndAlso s.ColumnCount > 0 AndAlso (Focused OrElse ContainsFocus OrElse s.SelectionStyle <> SelectionStyles.None) Then
                Dim arc As Rectangle = CellRect(s, s.ActiveRowIndex, s.ActiveColumnIndex)
                If Not arc.IsEmpty Then
                    Using p As New Pen(Color.Black, 2)
                        g.DrawRectangle(p, arc.Left + 1, arc.Top + 1, arc.Width - 3, arc.Height - 3)
                    End Using
                End If
            End If
            gridPen.Dispose()
            g.ResetClip()
            If _borderStyle <> BorderStyle.None Then
                ControlPaint.DrawBorder3D(g, ClientRectangle, If(_borderStyle = BorderStyle.Fixed3D, Border3DStyle.Sunken, Border3DStyle.Flat))
            End If
        End Sub

        Private Shared Function HeaderAutoLabel(ByVal mode As HeaderAutoText, ByVal index As Integer, ByVal isColumn As Boolean) As String
            Select Case mode
                Case HeaderAutoText.Blank : Return ""
                Case HeaderAutoText.Numbers : Return (index + 1).ToString()
                Case Else
                    If Not isColumn Then Return (index + 1).ToString()
                    Dim s As String = "", n As Integer = index
                    Do
                        s = ChrW(AscW("A"c) + n Mod 26) & s
                        n = n \ 26 - 1
                    Loop While n >= 0
                    Return s
            End Select
        End Function

        Private Function CellBorder(ByVal s As SheetView, ByVal r As Integer, ByVal c As Integer) As Object
            Dim cd As CellData = s.Data.GetData(r, c, False)
            If cd IsNot Nothing AndAlso cd.Border IsNot Nothing Then Return cd.Border
            Dim ra As AxisData = s.Data.RowAx(r, False)
            If ra IsNot Nothing AndAlso ra.Border IsNot Nothing Then Return ra.Border
            Dim ca As AxisData = s.Data.ColAx(c, False)
            If ca IsNot Nothing AndAlso ca.Border IsNot Nothing Then Return ca.Border
            Return Nothing
        End Function

        Private Sub PaintHeader(ByVal g As Graphics, ByVal rc As Rectangle, ByVal text As String, ByVal renderer As Object, ByVal fore As Color, ByVal align As CellHorizontalAlignment)
            If rc.Width <= 0 OrElse rc.Height <= 0 Then Return
            Dim gr As GradientHeaderRenderer = TryCast(renderer, GradientHeaderRenderer)
            If gr IsNot Nothing Then
                gr.PaintBack(g, rc)
            Else
                g.FillRectangle(SystemBrushes.Control, rc)
                ControlPaint.DrawBorder3D(g, rc, Border3DStyle.RaisedInner)
            End If
            DrawText(g, text, Font, fore, rc, If(align = CellHorizontalAlignment.General, CellHorizontalAlignment.Center, align), CellVerticalAlignment.Center, True)
        End Sub

        Private Sub PaintCell(ByVal g As Graphics, ByVal s As SheetView, ByVal r As Integer, ByVal c As Integer, ByVal rc As Rectangle)
            Dim back As Color = s.EffectiveBackColor(r, c)
            Using br As New SolidBrush(back)
                g.FillRectangle(br, rc)
            End Using
            If _inEdit AndAlso r = _editRow AndAlso c = _editCol AndAlso s Is ActiveSheet Then Return
            Dim ct As ICellType = s.EffectiveCellType(r, c)
            Dim fore As Color = s.EffectiveForeColor(r, c)
            Dim fnt As Font = s.EffectiveFont(r, c, Font)
            Dim value As Object = s.Data.GetData(r, c, False)?.Value
            Dim ha As CellHorizontalAlignment = s.EffectiveHAlign(r, c)
            Dim va As CellVerticalAlignment = s.EffectiveVAlign(r, c)
            If TypeOf ct Is ButtonCellType Then
                Dim bt As ButtonCellType = CType(ct, ButtonCellType)
                Dim brc As Rectangle = Rectangle.Inflate(rc, -1, -1)
                g.FillRectangle(SystemBrushes.Control, brc)
                ControlPaint.DrawBorder3D(g, brc, Border3DStyle.Raised)
                DrawText(g, bt.Text, fnt, If(bt.TextColor.IsEmpty, fore, bt.TextColor), brc, CellHorizontalAlignment.Center, CellVerticalAlignment.Center, False)
            ElseIf TypeOf ct Is CheckBoxCellType Then
                Dim cb As CheckBoxCellType = CType(ct, CheckBoxCellType)
                Dim sz As Integer = Math.Min(13, rc.Height - 2)
                Dim hasCaption As Boolean = Not String.IsNullOrEmpty(cb.Caption)
                Dim bx As Integer = If(hasCaption, rc.Left + 3, rc.Left + (rc.Width - sz) \ 2)
                ControlPaint.DrawCheckBox(g, New Rectangle(bx, rc.Top + (rc.Height - sz) \ 2, sz, sz), If(CheckBoxCellType.IsChecked(value), ButtonState.Checked, ButtonState.Normal) Or ButtonState.Flat)
                If hasCaption Then DrawText(g, cb.Caption, fnt, fore, New Rectangle(bx + sz + 2, rc.Top, rc.Right - bx - sz - 2, rc.Height), CellHorizontalAlignment.Left, va, False)
            Else
                Dim text As String = CellTypeBase.FormatValue(ct, value)
                If text = "" AndAlso TypeOf ct Is NumberCellType AndAlso CType(ct, NumberCellType).NullDisplay IsNot Nothing Then text = CType(ct, NumberCellType).NullDisplay
                If ha = CellHorizontalAlignment.General Then
                    ha = If(TypeOf ct Is NumberCellType, CellHorizontalAlignment.Right, CellHorizontalAlignment.Left)
                End If
                Dim nt As NumberCellType = TryCast(ct, NumberCellType)
                If nt IsNot Nothing AndAlso nt.NegativeRed AndAlso value IsNot Nothing AndAlso IsNumeric(value) AndAlso CDbl(value) < 0 Then fore = Color.Red
                Dim wrap As Boolean = TypeOf ct Is TextCellType AndAlso (CType(ct, TextCellType).WordWrap OrElse CType(ct, TextCellType).Multiline)
                DrawText(g, text, fnt, fore, Rectangle.Inflate(rc, -2, 0), ha, va, wrap)
            End If
            Dim cd As CellData = s.Data.GetData(r, c, False)
            If cd IsNot Nothing AndAlso Not String.IsNullOrEmpty(cd.Note) Then
                g.FillPolygon(Brushes.Red, New Point() {New Point(rc.Right - 6, rc.Top), New Point(rc.Right - 1, rc.Top), New Point(rc.Right - 1, rc.Top + 5)})
            End If
        End Sub

        Private Shared Sub DrawText(ByVal g As Graphics, ByVal text As String, ByVal fnt As Font, ByVal fore As Color, ByVal rc As Rectangle, ByVal ha As CellHorizontalAlignment, ByVal va As CellVerticalAlignment, ByVal wrap As Boolean)
            If String.IsNullOrEmpty(text) OrElse rc.Width <= 0 Then Return
            Dim f As TextFormatFlags = TextFormatFlags.NoPrefix Or TextFormatFlags.EndEllipsis
            Select Case ha
                Case CellHorizontalAlignment.Right : f = f Or TextFormatFlags.Right
                Case CellHorizontalAlignment.Center : f = f Or TextFormatFlags.HorizontalCenter
                Case Else : f = f Or TextFormatFlags.Left
            End Select
            Select Case va
                Case CellVerticalAlignment.Top : f = f Or TextFormatFlags.Top
                Case CellVerticalAlignment.Bottom : f = f Or TextFormatFlags.Bottom
                Case Else : f = f Or TextFormatFlags.VerticalCenter
            End Select
            If wrap Then f = f Or TextFormatFlags.WordBreak Else f = f Or TextFormatFlags.SingleLine
            TextRenderer.DrawText(g, text, fnt, rc, fore, f)
        End Sub

        ' ================= active cell moves =================
        ''' <summary>Moves the active cell, raising LeaveCell (cancellable) and EnterCell as the user's move does.</summary>
        Friend Function MoveActiveCell(ByVal s As SheetView, ByVal row As Integer, ByVal col As Integer, ByVal byUser As Boolean) As Boolean
            If _inEdit Then EndEdit(True)
            Dim oldR As Integer = s.ActiveRowIndex, oldC As Integer = s.ActiveColumnIndex
            If byUser Then
                If row = oldR AndAlso col = oldC Then Return True
                Dim le As New LeaveCellEventArgs(Me, oldR, oldC, row, col)
                RaiseEvent LeaveCell(Me, le)
                If le.Cancel Then Return False
                row = le.NewRow : col = le.NewColumn
                If row < 0 OrElse col < 0 OrElse row >= s.RowCount OrElse col >= s.ColumnCount Then Return False
            End If
            s.SetActiveDirect(row, col)
            If s Is ActiveSheet AndAlso IsHandleCreated Then EnsureVisible(row, col)
            If byUser Then RaiseEvent EnterCell(Me, New EnterCellEventArgs(Me, row, col))
            Invalidate()
            If EditModePermanent AndAlso s Is ActiveSheet AndAlso (byUser OrElse ContainsFocus) Then StartEdit(Nothing)
            Return True
        End Function

        Private Function CanStop(ByVal s As SheetView, ByVal r As Integer, ByVal c As Integer) As Boolean
            If r < 0 OrElse c < 0 OrElse r >= s.RowCount OrElse c >= s.ColumnCount Then Return False
            If s.Data.RowSize(r) <= 0 OrElse s.Data.ColSize(c) <= 0 Then Return False
            Dim ca As AxisData = s.Data.ColAx(c, False)
            If ca IsNot Nothing AndAlso Not ca.TabStop Then Return False
            Return True
        End Function

        Private Sub MoveBy(ByVal dr As Integer, ByVal dc As Integer, ByVal wrap As Boolean)
            Dim s As SheetView = ActiveSheet
            Dim r As Integer = s.ActiveRowIndex, c As Integer = s.ActiveColumnIndex
            Dim guard As Integer = 0
            Do
                r += dr : c += dc
                If wrap Then
                    If c >= s.ColumnCount Then c = 0 : r += 1
                    If c < 0 Then c = s.ColumnCount - 1 : r -= 1
                End If
                If r < 0 OrElse r >= s.RowCount OrElse c < 0 OrElse c >= s.ColumnCount Then Return
                guard += 1
                If guard > s.RowCount * Math.Max(1, s.ColumnCount) + 1 Then Return
            Loop Until CanStop(s, r, c)
            MoveActiveCell(s, r, c, True)
        End Sub

        ' ================= mouse =================
        Private _mouseDownCell As Point = New Point(-1, -1)

        ''' <summary>
        ''' A press only activates, sorts, ticks or starts an edit; dragging a header edge does not
        ''' resize a row or column, and dragging over cells selects nothing, unlike the library,
        ''' which does both.
        ''' </summary>
        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If Not Focused AndAlso Not ContainsFocus Then Focus()
            Dim r, c As Integer
            Dim a As Area = HitTest(e.Location, r, c)
            Dim s As SheetView = ActiveSheet
            Dim ce As New CellClickEventArgs(Me, r, c, e.X, e.Y, e.Button, a = Area.ColHeader, a = Area.RowHeader)
            If a = Area.Cells OrElse a = Area.ColHeader OrElse a = Area.RowHeader Then RaiseEvent CellClick(Me, ce)
            If ce.Cancel Then Return
            If a = Area.ColHeader AndAlso e.Button = MouseButtons.Left Then
                Dim ca As AxisData = s.Data.ColAx(c, False)
                If ca IsNot Nothing AndAlso ca.AllowAutoSort Then
                    ca.SortedAscending = Not ca.SortedAscending
                    s.SortRows(c, ca.SortedAscending, True)
                End If
                Return
            End If
            If a = Area.RowHeader AndAlso e.Button = MouseButtons.Left Then
                MoveActiveCell(s, r, s.ActiveColumnIndex, True)
                Return
            End If
            If a <> Area.Cells OrElse e.Button <> MouseButtons.Left Then Return
            Dim wasActive As Boolean = (r = s.ActiveRowIndex AndAlso c = s.ActiveColumnIndex)
            If Not MoveActiveCell(s, r, c, True) Then Return
            Dim ct As ICellType = s.EffectiveCellType(r, c)
            Dim locked As Boolean = s.EffectiveLocked(r, c)
            If TypeOf ct Is ButtonCellType Then
                If Not locked Then RaiseEvent ButtonClicked(Me, New EditorNotifyEventArgs(Me, Nothing, r, c))
            ElseIf TypeOf ct Is CheckBoxCellType Then
                If Not locked AndAlso Not CType(ct, CheckBoxCellType).ReadOnly Then
                    Dim cd As CellData = s.Data.GetData(r, c, True)
                    cd.Value = Not CheckBoxCellType.IsChecked(cd.Value)
                    Invalidate()
                    RaiseEvent ButtonClicked(Me, New EditorNotifyEventArgs(Me, Nothing, r, c))
                    RaiseEvent Change(Me, New ChangeEventArgs(Me, r, c))
                End If
            ElseIf TypeOf ct Is ComboBoxCellType Then
                If Not locked AndAlso Not _inEdit Then
                    StartEdit(Nothing)
                    Dim cb As ComboBox = TryCast(_editor, ComboBox)
                    If cb IsNot Nothing Then cb.DroppedDown = True
                End If
            ElseIf wasActive AndAlso Not _inEdit Then
                StartEdit(Nothing)
            End If
        End Sub

        Protected Overrides Sub OnMouseDoubleClick(ByVal e As MouseEventArgs)
            MyBase.OnMouseDoubleClick(e)
            Dim r, c As Integer
            Dim a As Area = HitTest(e.Location, r, c)
            If a = Area.Cells OrElse a = Area.ColHeader OrElse a = Area.RowHeader Then
                Dim ce As New CellClickEventArgs(Me, r, c, e.X, e.Y, e.Button, a = Area.ColHeader, a = Area.RowHeader)
                RaiseEvent CellDoubleClick(Me, ce)
                If ce.Cancel Then Return
            End If
            If a = Area.Cells AndAlso Not _inEdit Then
                Dim ct As ICellType = ActiveSheet.EffectiveCellType(r, c)
                If Not TypeOf ct Is ButtonCellType AndAlso Not TypeOf ct Is CheckBoxCellType Then StartEdit(Nothing)
            End If
        End Sub

        Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            Dim s As SheetView = ActiveSheet
            _topRow = Math.Max(0, Math.Min(Math.Max(0, s.RowCount - 1), _topRow - Math.Sign(e.Delta) * 3))
            SyncBars()
            Invalidate()
        End Sub

        Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
            MyBase.OnGotFocus(e)
            Invalidate()
        End Sub

        ''' <summary>Focus leaving the grid (to a button, another field) commits the cell being edited.</summary>
        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            If _inEdit Then EndEdit(True)
            MyBase.OnLeave(e)
        End Sub

        Protected Overrides Sub OnLostFocus(ByVal e As EventArgs)
            MyBase.OnLostFocus(e)
            Invalidate()
        End Sub

        ' ================= keyboard =================
        Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
            Select Case keyData And Keys.KeyCode
                ' Home and End are taken as input keys, but DoKey has no case for them, so they do
                ' nothing here, unlike the library, where by default they move to the first and
                ' last column.
                Case Keys.Up, Keys.Down, Keys.Left, Keys.Right, Keys.Enter, Keys.Escape, Keys.Home, Keys.End, Keys.PageUp, Keys.PageDown
                    Return True
                Case Keys.Tab
                    Return ProcessTabKey AndAlso (keyData And Keys.Control) = 0
            End Select
            Return MyBase.IsInputKey(keyData)
        End Function

        ''' <summary>The action mapped to a key: a form's Put wins, else the grid's own default.</summary>
        Private Function ActionFor(ByVal keyData As Keys) As Object
            For Each m As InputMapMode In New InputMapMode() {InputMapMode.WhenAncestorOfFocused, InputMapMode.WhenFocused}
                Dim a As Object = _maps(m).Lookup(keyData)
                If a IsNot Nothing Then Return a
            Next
            Return Nothing
        End Function

        ''' <summary>Handles a navigation key (from the grid or its editor); True when taken.</summary>
        Private Function DoKey(ByVal keyData As Keys) As Boolean
            Dim a As Object = ActionFor(keyData)
            ' Only a mapping to SpreadActions.None changes behaviour, by passing the key on. Any
            ' other mapped action is ignored and the key's built-in handling below runs, unlike
            ' the library, which performs the mapped action.
            If a IsNot Nothing AndAlso a Is SpreadActions.None Then Return False
            Dim code As Keys = keyData And Keys.KeyCode
            Dim shift As Boolean = (keyData And Keys.Shift) = Keys.Shift
            Select Case code
                Case Keys.Enter
                    ' Enter ends the edit; the forms move on themselves (their KeyDown or SendKeys Tab)
                    If _inEdit Then
                        EndEdit(True)
                    Else
                        Return False
                    End If
                    Return True
                Case Keys.Tab
                    MoveBy(0, If(shift, -1, 1), True) : Return True
                Case Keys.Up : MoveBy(-1, 0, False) : Return True
                Case Keys.Down : MoveBy(1, 0, False) : Return True
                Case Keys.Left : MoveBy(0, -1, False) : Return True
                Case Keys.Right : MoveBy(0, 1, False) : Return True
                Case Keys.PageDown : MoveBy(VisibleRowCount(), 0, False) : Return True
                Case Keys.PageUp : MoveBy(-VisibleRowCount(), 0, False) : Return True
                Case Keys.Escape
                    If _inEdit Then EndEdit(False) : Return True
                    Return False
                Case Keys.F2
                    If Not _inEdit Then StartEdit(Nothing)
                    Return True
                Case Keys.Space
                    Dim s As SheetView = ActiveSheet
                    Dim ct As ICellType = s.EffectiveCellType(s.ActiveRowIndex, s.ActiveColumnIndex)
                    If TypeOf ct Is CheckBoxCellType OrElse TypeOf ct Is ButtonCellType Then
                        PressCell(s, s.ActiveRowIndex, s.ActiveColumnIndex)
                        Return True
                    End If
            End Select
            Return False
        End Function

        Private Sub PressCell(ByVal s As SheetView, ByVal r As Integer, ByVal c As Integer)
            If s.EffectiveLocked(r, c) Then Return
            Dim ct As ICellType = s.EffectiveCellType(r, c)
            If TypeOf ct Is CheckBoxCellType Then
                Dim cd As CellData = s.Data.GetData(r, c, True)
                cd.Value = Not CheckBoxCellType.IsChecked(cd.Value)
                Invalidate()
                RaiseEvent ButtonClicked(Me, New EditorNotifyEventArgs(Me, Nothing, r, c))
                RaiseEvent Change(Me, New ChangeEventArgs(Me, r, c))
            ElseIf TypeOf ct Is ButtonCellType Then
                RaiseEvent ButtonClicked(Me, New EditorNotifyEventArgs(Me, Nothing, r, c))
            End If
        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.Handled Then Return
            If DoKey(e.KeyData) Then e.Handled = True
        End Sub

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If e.Handled OrElse _inEdit Then Return
            If Char.IsControl(e.KeyChar) Then Return
            Dim s As SheetView = ActiveSheet
            Dim ct As ICellType = s.EffectiveCellType(s.ActiveRowIndex, s.ActiveColumnIndex)
            If TypeOf ct Is ButtonCellType OrElse TypeOf ct Is CheckBoxCellType Then Return
            If StartEdit(e.KeyChar.ToString()) Then e.Handled = True
        End Sub

        ' ================= editing =================
        ''' <summary>Opens the editor of the active cell's type; first is the typed character that starts it.</summary>
        Private Function StartEdit(ByVal first As String) As Boolean
            Dim s As SheetView = ActiveSheet
            Dim r As Integer = s.ActiveRowIndex, c As Integer = s.ActiveColumnIndex
            If r < 0 OrElse c < 0 OrElse r >= s.RowCount OrElse c >= s.ColumnCount Then Return False
            If s.EffectiveLocked(r, c) Then Return False
            Dim ct As ICellType = s.EffectiveCellType(r, c)
            If TypeOf ct Is ButtonCellType OrElse TypeOf ct Is CheckBoxCellType Then Return False
            If TypeOf ct Is CellTypeBase AndAlso CType(ct, CellTypeBase).Static Then Return False
            If TypeOf ct Is CellTypeBase AndAlso CType(ct, CellTypeBase).ReadOnly Then Return False
            Dim tc As TextCellType = TryCast(ct, TextCellType)
            If _inEdit Then EndEdit(True)
            Dim value As Object = s.Data.GetData(r, c, False)?.Value
            Dim ed As Control
            If TypeOf ct Is ComboBoxCellType Then
                Dim cbt As ComboBoxCellType = CType(ct, ComboBoxCellType)
                Dim cb As New FarPoint.Win.FpCombo
                cb.DropDownStyle = If(cbt.Editable, ComboBoxStyle.DropDown, ComboBoxStyle.DropDownList)
                ' an item left Nothing is an empty choice, as the real grid shows it (the WinForms list refuses Nothing)
                If cbt.Items IsNot Nothing Then cb.Items.AddRange(Array.ConvertAll(cbt.Items, Function(t) If(t, "")))
                cb.MaxDropDownItems = Math.Max(1, cbt.MaxDrop)
                Dim txt As String = CellTypeBase.FormatValue(ct, value)
                Dim i As Integer = cb.Items.IndexOf(txt)
                If i >= 0 Then cb.SelectedIndex = i Else If cbt.Editable Then cb.Text = txt
                AddHandler cb.SelectedIndexChanged, Sub()
                                                        If _inEdit Then RaiseEvent ComboSelChange(Me, New EditorNotifyEventArgs(Me, cb, _editRow, _editCol))
                                                    End Sub
                ed = cb
                _editStartText = txt
            Else
                Dim tb As New TextBox
                tb.BorderStyle = BorderStyle.None
                If tc IsNot Nothing Then
                    tb.MaxLength = If(tc.MaxLength > 0, tc.MaxLength, 32767)
                    tb.Multiline = tc.Multiline
                    tb.AcceptsReturn = tc.Multiline
                    If tc.ImeMode <> ImeMode.NoControl Then tb.ImeMode = tc.ImeMode
                End If
                Dim nt As NumberCellType = TryCast(ct, NumberCellType)
                If nt IsNot Nothing Then
                    tb.TextAlign = HorizontalAlignment.Right
                    tb.Text = EditText(ct, value)
                Else
                    Dim ha As CellHorizontalAlignment = s.EffectiveHAlign(r, c)
                    tb.TextAlign = If(ha = CellHorizontalAlignment.Right, HorizontalAlignment.Right, If(ha = CellHorizontalAlignment.Center, HorizontalAlignment.Center, HorizontalAlignment.Left))
                    tb.Text = CellTypeBase.FormatValue(ct, value)
                End If
                _editStartText = tb.Text
                If first IsNot Nothing Then
                    tb.Text = first
                    tb.SelectionStart = tb.Text.Length
                ElseIf EditModeReplace Then
                    tb.SelectAll()
                Else
                    tb.SelectionStart = tb.Text.Length
                End If
                If first IsNot Nothing Then _editStartText = Nothing
                AddHandler tb.TextChanged, Sub()
                                               If _inEdit Then RaiseEvent EditChange(Me, New EditorNotifyEventArgs(Me, tb, _editRow, _editCol))
                                           End Sub
                ed = tb
            End If
            ed.Font = s.EffectiveFont(r, c, Font)
            ed.BackColor = s.EffectiveBackColor(r, c)
            ed.ForeColor = s.EffectiveForeColor(r, c)
            AddHandler ed.KeyDown, AddressOf Editor_KeyDown
            AddHandler ed.KeyPress, AddressOf Editor_KeyPress
            AddHandler ed.PreviewKeyDown, Sub(sender As Object, pe As PreviewKeyDownEventArgs)
                                              Select Case pe.KeyCode
                                                  Case Keys.Tab, Keys.Enter, Keys.Up, Keys.Down, Keys.Escape
                                                      pe.IsInputKey = True
                                              End Select
                                          End Sub
            _editor = ed
            _editRow = r : _editCol = c
            _inEdit = True
            Controls.Add(ed)
            PlaceEditor()
            ed.Focus()
            Invalidate()
            RaiseEvent EditModeOn(Me, EventArgs.Empty)
            Return True
        End Function

        Private Sub PlaceEditor()
            If Not _inEdit OrElse _editor Is Nothing Then Return
            Dim rc As Rectangle = CellRect(ActiveSheet, _editRow, _editCol)
            If rc.IsEmpty Then
                _editor.Visible = False
                Return
            End If
            _editor.Visible = True
            If TypeOf _editor Is TextBox Then
                Dim h As Integer = _editor.PreferredSize.Height
                _editor.Bounds = New Rectangle(rc.Left + 2, rc.Top + Math.Max(1, (rc.Height - h) \ 2), Math.Max(4, rc.Width - 4), Math.Min(h, rc.Height - 2))
            Else
                _editor.Bounds = New Rectangle(rc.Left, rc.Top, rc.Width, rc.Height)
            End If
        End Sub

        ''' <summary>Closes the editor; commit writes the typed text into the cell through its cell type.</summary>
        Private Sub EndEdit(ByVal commit As Boolean)
            If Not _inEdit Then Return
            Dim ed As Control = _editor
            Dim s As SheetView = ActiveSheet
            Dim r As Integer = _editRow, c As Integer = _editCol
            Dim changed As Boolean = False
            If commit AndAlso r < s.RowCount AndAlso c < s.ColumnCount Then
                Dim ct As ICellType = s.EffectiveCellType(r, c)
                Dim txt As String = ed.Text
                If txt <> _editStartText Then
                    Dim cd As CellData = s.Data.GetData(r, c, True)
                    Dim nv As Object = CellTypeBase.ParseText(ct, txt)
                    cd.Value = nv
                    changed = True
                End If
            End If
            _inEdit = False
            _editRow = -1 : _editCol = -1
            Dim hadFocus As Boolean = ed.Focused OrElse ed.ContainsFocus
            ' EditingControl stays readable while EditModeOff runs (the forms detach their handlers there)
            RaiseEvent EditModeOff(Me, EventArgs.Empty)
            If _editor Is ed Then _editor = Nothing
            Controls.Remove(ed)
            If hadFocus Then Focus()
            If IsHandleCreated Then BeginInvoke(New MethodInvoker(AddressOf ed.Dispose)) Else ed.Dispose()
            Invalidate()
            If changed Then RaiseEvent Change(Me, New ChangeEventArgs(Me, r, c))
        End Sub

        Private Sub Editor_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            Dim code As Keys = e.KeyCode
            Dim cb As ComboBox = TryCast(sender, ComboBox)
            If cb IsNot Nothing AndAlso cb.DroppedDown AndAlso (code = Keys.Up OrElse code = Keys.Down OrElse code = Keys.Enter) Then Return
            If cb IsNot Nothing AndAlso (code = Keys.Up OrElse code = Keys.Down) AndAlso Not e.Alt Then Return
            Dim tb As TextBox = TryCast(sender, TextBox)
            If tb IsNot Nothing AndAlso tb.Multiline AndAlso (code = Keys.Up OrElse code = Keys.Down OrElse code = Keys.Enter) Then Return
            If tb IsNot Nothing AndAlso (code = Keys.Left OrElse code = Keys.Right) Then
                ' arrows move inside the text; at its ends they leave the cell
                If code = Keys.Left AndAlso Not (tb.SelectionStart = 0 AndAlso tb.SelectionLength = 0) Then Return
                If code = Keys.Right AndAlso Not (tb.SelectionStart = tb.TextLength) Then Return
            End If
            Select Case code
                Case Keys.Enter, Keys.Tab, Keys.Up, Keys.Down, Keys.Left, Keys.Right, Keys.Escape
                    If DoKey(e.KeyData) Then e.Handled = True : e.SuppressKeyPress = True
                    If code = Keys.Enter OrElse code = Keys.Escape Then e.SuppressKeyPress = True
            End Select
        End Sub

        Private Sub Editor_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
            If e.Handled Then Return
            If Not _inEdit Then Return
            Dim ct As ICellType = ActiveSheet.EffectiveCellType(_editRow, _editCol)
            Dim nt As NumberCellType = TryCast(ct, NumberCellType)
            If nt IsNot Nothing AndAlso Not Char.IsControl(e.KeyChar) Then
                If Not (Char.IsDigit(e.KeyChar) OrElse e.KeyChar = "-"c OrElse (e.KeyChar = "."c AndAlso nt.DecimalPlaces > 0)) Then e.Handled = True
                ' no more decimals than the cell type keeps
                Dim tb As TextBox = TryCast(sender, TextBox)
                If tb IsNot Nothing AndAlso Char.IsDigit(e.KeyChar) AndAlso tb.SelectionLength = 0 Then
                    Dim dot As Integer = tb.Text.IndexOf("."c)
                    If dot >= 0 AndAlso tb.SelectionStart > dot AndAlso tb.Text.Length - dot - 1 >= nt.DecimalPlaces Then e.Handled = True
                End If
            End If
            Dim tc As TextCellType = TryCast(ct, TextCellType)
            If tc IsNot Nothing AndAlso tc.CharacterSet = CharacterSet.Numeric AndAlso Not Char.IsControl(e.KeyChar) AndAlso Not Char.IsDigit(e.KeyChar) Then e.Handled = True
        End Sub

    End Class

End Namespace
