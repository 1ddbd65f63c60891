Option Strict Off
Option Explicit On

Partial Public Class ComFrmDtShahanLine
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 終了処理：この画面で開いたデータベースを閉じ、次に開くときに Load から作り直すため破棄する。
    ''' 新規コピー・注文作成で選択して閉じたときは、選択された№を元にデータ表示画面を開く（呼出時のモード、コピー選択は 0）。
    ''' 選択せずに閉じたときは、開く前に隠れた起動元のメニューを表示に戻す
    ''' </summary>
    Private Sub ComFrmDtShahanLine_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The database is closed only when this form opened it in Load, so a connection that was
        ' already open for the calling screen stays open.
        If ObjblnMyDbOpen = True Then Call ComMjOLE.S_JetMdbCloseDataMdb()
        If ObjBlnCloseAgterOpenMainform = True Then
            If ObjIntMode = 1 Then PubIntCtrl002 = 0 Else PubIntCtrl002 = ObjIntMode
            Me.Hide()
            My.Forms.faMain.ShowDialog()
        Else
            ' ToList iterates over a copy, so showing a form cannot change the collection being
            ' enumerated.
            For Each Frm As System.Windows.Forms.Form In Application.OpenForms.Cast(Of System.Windows.Forms.Form)().ToList()
                If Frm.GetType().Name = "faMainMenu" Then Frm.Show()
            Next Frm
        End If
        Me.Dispose()
    End Sub

End Class
