Option Strict Off
Option Explicit On

Partial Public Class ComFrmDtShahanLine
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 終了処理：次に開くときに Load から作り直すため破棄する
    ''' </summary>
    Private Sub ComFrmDtShahanLine_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

End Class
