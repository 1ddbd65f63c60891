Option Strict Off
Option Explicit On

''' <summary>
''' ComFrmMsgDummy: the empty dialog the programs show right after a modal dialog closes
''' (ComFrmMsgDummy.ShowDialog()), so that the calling form gets its focus back. Written here (it stood
''' nowhere): it shows nothing the user sees and closes itself each time it is shown.
''' </summary>
Public Class ComFrmMsgDummy

    Private Sub ComFrmMsgDummy_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        '表示されたらすぐ閉じる（毎回：同じフォームが何度開かれても閉じる。Shown は1つのフォームで1度しか起きない）
        If Me.Visible Then Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Me.Close))
    End Sub

End Class
