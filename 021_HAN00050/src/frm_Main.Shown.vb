Option Strict Off
Option Explicit On

'------------------------------------------------------------------------------
' frm_Main の追加部分（元のファイルには無い）。HAN00050・HAN00070・HAN00080・HAN00090 が同じこのファイルを使う。
'------------------------------------------------------------------------------
Partial Class frm_Main

    ''' <summary>
    ''' Mono は Load の後でフォント比率の自動スケールを子コントロールに掛けるため、Resize で決めた
    ''' ファンクションキー欄の位置と幅がフォームの外へずれる。表示後にもう一度同じ配置をする。
    ''' </summary>
    Private Sub frm_Main_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Passes the Shown event's sender and arguments straight on, so the Resize handler must
        ' not rely on resize-specific data; it runs once after the automatic scaling has been
        ' applied.
        Call frm_Main_Resize(sender, e)
    End Sub

End Class
