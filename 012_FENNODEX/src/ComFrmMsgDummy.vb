Option Strict Off
Option Explicit On

''' <summary>
''' ComFrmMsgDummy: the empty dialog the programs show right after a modal dialog closes
''' (ComFrmMsgDummy.ShowDialog()), so that the calling form gets its focus back. Written for issue #3 (it stood
''' nowhere): it shows nothing the user sees and closes itself as soon as it is shown.
''' </summary>
Public Class ComFrmMsgDummy

    Private Sub ComFrmMsgDummy_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        '表示されたらすぐ閉じる
        Me.Close()
    End Sub

    Private Sub ComFrmMsgDummy_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        '閉じたら破棄する（Shown は1つのフォームで1度しか起きないので、次は新しいフォームで開く）
        Me.Dispose()
    End Sub

End Class
