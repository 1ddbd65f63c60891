' Stand-in for FarPoint Spread for Windows Forms: the event arguments and handlers of FpSpread
' (FarPoint.Win.Spread) and of its combo editor (FarPoint.Win.FpCombo, DropDownEventArgs).
' Called members only.
Imports System.Windows.Forms

Namespace Global.FarPoint.Win.Spread

    ''' <summary>Raised for a cell's editor or button: ButtonClicked, EditChange, ComboSelChange.</summary>
    Public Class EditorNotifyEventArgs
        Inherits EventArgs
        ''' <summary>
        ''' The view argument is dropped in this stub, so these argument classes have no View
        ''' property, unlike FarPoint, whose event arguments expose the view that raised the event.
        ''' </summary>
        Public Sub New(ByVal view As FpSpread, ByVal editingControl As Control, ByVal row As Integer, ByVal column As Integer)
            Me.EditingControl = editingControl : Me.Row = row : Me.Column = column
        End Sub
        Public ReadOnly Property EditingControl As Control
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
    End Class

    Public Class LeaveCellEventArgs
        Inherits EventArgs
        Public Sub New(ByVal view As FpSpread, ByVal row As Integer, ByVal column As Integer, ByVal newRow As Integer, ByVal newColumn As Integer)
            Me.Row = row : Me.Column = column : Me.NewRow = newRow : Me.NewColumn = newColumn
        End Sub
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        ''' <summary>The cell the move goes to; a handler may change it.</summary>
        Public Property NewRow As Integer
        Public Property NewColumn As Integer
        Public Property Cancel As Boolean
    End Class

    Public Class EnterCellEventArgs
        Inherits EventArgs
        Public Sub New(ByVal view As FpSpread, ByVal row As Integer, ByVal column As Integer)
            Me.Row = row : Me.Column = column
        End Sub
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
    End Class

    Public Class CellClickEventArgs
        Inherits EventArgs
        Public Sub New(ByVal view As FpSpread, ByVal row As Integer, ByVal column As Integer, ByVal x As Integer, ByVal y As Integer, ByVal button As MouseButtons, ByVal columnHeader As Boolean, ByVal rowHeader As Boolean)
            Me.Row = row : Me.Column = column : Me.X = x : Me.Y = y
            Me.Button = button : Me.ColumnHeader = columnHeader : Me.RowHeader = rowHeader
        End Sub
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public ReadOnly Property X As Integer
        Public ReadOnly Property Y As Integer
        Public ReadOnly Property Button As MouseButtons
        Public ReadOnly Property ColumnHeader As Boolean
        Public ReadOnly Property RowHeader As Boolean
        Public Property Cancel As Boolean
    End Class

    Public Class ChangeEventArgs
        Inherits EventArgs
        Public Sub New(ByVal view As FpSpread, ByVal row As Integer, ByVal column As Integer)
            Me.Row = row : Me.Column = column
        End Sub
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
    End Class

    Public Delegate Sub EditorNotifyEventHandler(ByVal sender As Object, ByVal e As EditorNotifyEventArgs)
    Public Delegate Sub LeaveCellEventHandler(ByVal sender As Object, ByVal e As LeaveCellEventArgs)
    Public Delegate Sub EnterCellEventHandler(ByVal sender As Object, ByVal e As EnterCellEventArgs)
    Public Delegate Sub CellClickEventHandler(ByVal sender As Object, ByVal e As CellClickEventArgs)
    Public Delegate Sub ChangeEventHandler(ByVal sender As Object, ByVal e As ChangeEventArgs)

End Namespace

Namespace Global.FarPoint.Win

    Public Class DropDownEventArgs
        Inherits EventArgs
        Public Property Cancel As Boolean
    End Class

    Public Delegate Sub DropDownEventHandler(ByVal sender As Object, ByVal e As DropDownEventArgs)

    ''' <summary>The combo editor that a ComboBoxCellType cell opens (FpSpread.EditingControl).</summary>
    <System.ComponentModel.ToolboxItem(False)>
    Public Class FpCombo
        Inherits ComboBox

        ''' <summary>Raised before the list opens; Cancel keeps it closed.</summary>
        Public Shadows Event DropDown As DropDownEventHandler

        Public Sub New()
            DropDownStyle = ComboBoxStyle.DropDownList
            DrawMode = DrawMode.OwnerDrawFixed
        End Sub

        ''' <summary>Items drawn with TextRenderer, which finds a font for Japanese text under Mono.</summary>
        Protected Overrides Sub OnDrawItem(ByVal e As DrawItemEventArgs)
            e.DrawBackground()
            If e.Index >= 0 AndAlso e.Index < Items.Count Then
                TextRenderer.DrawText(e.Graphics, GetItemText(Items(e.Index)), e.Font, e.Bounds, e.ForeColor, TextFormatFlags.Left Or TextFormatFlags.VerticalCenter Or TextFormatFlags.NoPrefix)
            End If
            e.DrawFocusRectangle()
        End Sub

        Protected Overrides Sub OnDropDown(ByVal e As EventArgs)
            Dim a As New DropDownEventArgs
            RaiseEvent DropDown(Me, a)
            If a.Cancel Then
                BeginInvoke(New MethodInvoker(Sub() DroppedDown = False))
                Return
            End If
            MyBase.OnDropDown(e)
        End Sub
    End Class

End Namespace
