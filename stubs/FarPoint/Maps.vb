' Stand-in for FarPoint Spread for Windows Forms: the keyboard maps (InputMap, Keystroke,
' SpreadActions, InputMapMode) that the forms set to take F-keys and Enter away from the grid,
' and the enums of FarPoint.Win.Spread that the forms assign. Called members only.
Imports System.Windows.Forms

Namespace Global.FarPoint.Win.Spread

    Public Enum InputMapMode
        WhenFocused = 0
        WhenAncestorOfFocused = 1
    End Enum

    ''' <summary>A key with its modifiers, the key of an InputMap.</summary>
    Public Class Keystroke
        Public Sub New(ByVal keyCode As Keys, ByVal modifiers As Keys)
            Me.KeyCode = keyCode : Me.Modifiers = modifiers
        End Sub
        Public Sub New(ByVal keyCode As Keys, ByVal modifiers As Keys, ByVal onKeyRelease As Boolean)
            Me.New(keyCode, modifiers)
        End Sub
        Public ReadOnly Property KeyCode As Keys
        Public ReadOnly Property Modifiers As Keys
        Public Overrides Function Equals(ByVal obj As Object) As Boolean
            Dim k As Keystroke = TryCast(obj, Keystroke)
            Return k IsNot Nothing AndAlso k.KeyCode = KeyCode AndAlso k.Modifiers = Modifiers
        End Function
        Public Overrides Function GetHashCode() As Integer
            Return CInt(KeyCode) Xor (CInt(Modifiers) >> 8)
        End Function
    End Class

    ''' <summary>The actions a key can be mapped to. The forms map keys to None (the grid leaves the key alone).</summary>
    Public NotInheritable Class SpreadActions
        Private Sub New()
        End Sub
        Public Shared ReadOnly None As Object = "None"
    End Class

    ''' <summary>Keys and the action the grid takes for each.</summary>
    Public Class InputMap
        Private ReadOnly _map As New Dictionary(Of Keystroke, Object)

        Public Sub Put(ByVal keystroke As Keystroke, ByVal actionKey As Object)
            _map(keystroke) = actionKey
        End Sub

        Friend Function Lookup(ByVal keyData As Keys) As Object
            Dim v As Object = Nothing
            _map.TryGetValue(New Keystroke(keyData And Keys.KeyCode, keyData And Keys.Modifiers), v)
            Return v
        End Function
    End Class

    Public Enum CellHorizontalAlignment
        General = 0
        Left = 1
        Center = 2
        Right = 3
    End Enum

    Public Enum CellVerticalAlignment
        General = 0
        Top = 1
        Center = 2
        Bottom = 3
    End Enum

    Public Enum ScrollBarPolicy
        AsNeeded = 0
        Never = 1
        Always = 2
    End Enum

    Public Enum TextTipPolicy
        Off = 0
        Fixed = 1
        Floating = 2
        FixedFocusOnly = 3
        FloatingFocusOnly = 4
    End Enum

    Public Enum HeaderAutoText
        Blank = 0
        Numbers = 1
        Letters = 2
    End Enum

    Public Enum GridLineType
        None = 0
        Flat = 1
        Lowered = 2
        Raised = 3
    End Enum

    Public Enum CursorType
        Normal = 0
        DefaultCellArea = 1
        Arrow = 2
        IBeam = 3
        ColumnHeader = 4
        RowHeader = 5
    End Enum

    Public Enum HorizontalPosition
        Nearest = 0
        Left = 1
        Center = 2
        Right = 3
    End Enum

    Public Enum VerticalPosition
        Nearest = 0
        Top = 1
        Center = 2
        Bottom = 3
    End Enum

    <Flags>
    Public Enum SelectionStyles
        None = 0
        SelectionColors = 1
        SelectionRenderer = 2
        Both = 3
    End Enum

End Namespace
