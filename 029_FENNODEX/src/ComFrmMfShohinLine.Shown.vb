Option Strict Off
Option Explicit On

Partial Public Class ComFrmMfShohinLine

    ''' <summary>
    ''' Mono は Load の後でフォント比率の自動スケールを子コントロールに掛けるため、Resize で決めた
    ''' グリッドとファンクションキー欄の位置がフォームの外へずれる。表示後にもう一度同じ配置をする。
    ''' </summary>
    Private Sub ComFrmMfShohinLine_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Call ComFrmMfShohinLine_Resize(sender, e)
    End Sub

End Class
