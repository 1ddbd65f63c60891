''' <summary>
''' ComRptUrikakeDataLineForm: the print preview of ComRptUrikakeDataLine (売掛データ一覧), opened by F8 of the list form (ComFrmDtUrikake*Line) after it has
''' filled TempDat1 TmpMfCustomer. It stood nowhere; written for the CarPrint8DB menu in the same plain
''' form as the other report viewers (012 ComRptDtZaikoIdouLineFrm): F12 closes, the report fills the window.
''' </summary>
Public Class ComRptUrikakeDataLineForm

    Private Sub ComRptUrikakeDataLineForm_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'レポート用フォームのレポートの破棄による不正終了防止用
        Dispose()
    End Sub

    Private Sub ComRptUrikakeDataLineForm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Modifiers = Keys.None AndAlso e.KeyCode = Keys.F12 Then
            If ComMjMsgBox.P_MsgYorN("画面を閉じてよろしいですか？", 0, 1) = False Then
                Exit Sub
            End If
            Me.Close()
        End If
    End Sub

    Private Sub ComRptUrikakeDataLineForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim rpt1 As ComRptUrikakeDataLine

        Me.KeyPreview = True
        Me.Text = "Preview"
        Me.WindowState = FormWindowState.Maximized

        Try
            rpt1 = New ComRptUrikakeDataLine
            Viewer1.Document = rpt1.Document
            rpt1.Run(True)
            Viewer1.ReportViewer.Zoom = CType(-2, Single)
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, Me.Text)
        End Try
    End Sub

    Private Sub ComRptUrikakeDataLineForm_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Viewer1.Height = Me.Height - 40
        Viewer1.Width = Me.Width - 10
    End Sub

End Class
