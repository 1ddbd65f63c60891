Option Strict Off
Option Explicit On

#Region "データグリット拡張"
''' <summary>
''' Enter behaves like Tab both while a cell is being edited and while moving between cells, so the
''' current cell advances instead of dropping a row.
''' </summary>
Public Class DataGridViewEx
    Inherits DataGridView

    Protected Overrides Function ProcessDialogKey( _
        ByVal keyData As System.Windows.Forms.Keys) _
    As Boolean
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
            ' Only the key code is passed here, so any modifier held with Enter does not reach
            ' ProcessTabKey.
            Return Me.ProcessTabKey(e.KeyCode)
        End If

        Return MyBase.ProcessDataGridViewKey(e)
    End Function
End Class
#End Region
