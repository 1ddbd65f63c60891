' Turns Enter into Tab inside the grid and evens out new-row behaviour on the Mono runtime. Enter
' is caught on both of the grid's key paths: the dialog-key path and the data-grid-key path.
' Either way it goes to ProcessTabKey, so the current cell moves instead of a new line being
' committed. On Mono only, the two event overrides supply the new-row events in the order .NET
' uses, and reset a private editing flag when adding rows is turned off.
Option Strict Off
Option Explicit On

#Region "データグリット拡張"
Public Class DataGridViewEx
    Inherits DataGridView

    Protected Overrides Function ProcessDialogKey( _
        ByVal keyData As System.Windows.Forms.Keys) _
    As Boolean
        ' Masking with Keys.KeyCode lets Enter match even with Shift or Ctrl held. The full
        ' keyData still goes to ProcessTabKey, so the modifier bits stay available to the Tab
        ' handling.
        If (keyData And Keys.KeyCode) = Keys.Return Then
            Return Me.ProcessTabKey(keyData)
        End If

        Return MyBase.ProcessDialogKey(keyData)
    End Function

    '反応：KeyDown
    Protected Overrides Function ProcessDataGridViewKey( _
       ByVal e As System.Windows.Forms.KeyEventArgs _
   ) As Boolean
        If e.KeyCode = Keys.Return Then
            ' Only e.KeyCode is passed, so modifiers are dropped on this path and Enter always
            ' acts as a plain Tab.
            Return Me.ProcessTabKey(e.KeyCode)
        End If

        Return MyBase.ProcessDataGridViewKey(e)
    End Function

    ' Mono 用（元のファイルには無い）: .NET は新規行に入ったとき DefaultValuesNeeded を起こすが、Mono は起こさず、
    ' 新規行に入ったその時に UserAddedRow を起こす。その前に、入った新規行について DefaultValuesNeeded を起こす。
    Protected Overrides Sub OnUserAddedRow(ByVal e As DataGridViewRowEventArgs)
        ' NewRowIndex is -1 when there is no new row, so the check keeps Rows from being indexed
        ' with -1. Handlers receive default values before any UserAddedRow handler runs.
        If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso Me.NewRowIndex >= 0 Then
            Me.OnDefaultValuesNeeded(New DataGridViewRowEventArgs(Me.Rows(Me.NewRowIndex)))
        End If
        MyBase.OnUserAddedRow(e)
    End Sub

    ' Mono 用（元のファイルには無い）: Mono は新規行に入ると「新規行を編集中」の印を立て、その行で編集を終えるか取り消すまで
    ' 下ろさない。列を消して行を読み直す（AllowUserToAddRows を False にしてから True に戻す）間もその印が残ると、新しい空行が
    ' 作られず、読み込んだ最後の行が新規行の扱いになって見えなくなる。新規行を止めたときに印を下ろす（.NET と同じ）。
    Protected Overrides Sub OnAllowUserToAddRowsChanged(ByVal e As EventArgs)
        If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso Not Me.AllowUserToAddRows Then
            ' The private field is cleared before the base raises AllowUserToAddRowsChanged, so
            ' handlers already see the reset state.
            GetType(DataGridView).GetField("new_row_editing", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(Me, False)
        End If
        MyBase.OnAllowUserToAddRowsChanged(e)
    End Sub
End Class
#End Region
