' Shows a report in a maximised preview window. Load builds the report, binds its document to the
' viewer and runs it. Resize keeps the viewer sized to the form. F12 closes the form after a
' yes/no prompt. On close, the default printer is switched back in when both printer names are
' set, and the form is disposed.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms


Public Class ComRptAtesakiMfLineForm
    'タイトル：レポート出力画面品質変換モジュール（ComRptVbToArv3v0a品質変換モジュールをArv5v0aに移植）
    'メソッド一覧
    '   Event ComRptAtesakiMfLineForm_Load(
    '   Private Event ComRptAtesakiMfLineForm_KeyDown(
    '           Private Event ComRptAtesakiMfLineForm_FormClosed(
    '   Event ComRptAtesakiMfLineForm_Resize

    Private Sub ComRptAtesakiMfLineForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The restore call runs only when both the in-use and the default printer names are
        ' non-empty. A failed restore only shows a warning, and closing goes on.
        If ComMjVariable.PubStrUsingPrinter <> "" And ComMjVariable.PubStrDefaultPrinter <> "" AndAlso Not MjComPrinter.P_PrinterSetUsing(ComMjVariable.PubStrDefaultPrinter) Then
            ComMjMsgBox.S_MsgBox("通常使うプリンタへの戻し設定失敗" & vbCrLf & "現在使用中のプリンタで処理を継続します。", "S", 1)
        End If
        Me.Dispose()
    End Sub

    Private Sub ComRptAtesakiMfLineForm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim intCtrl As Short
        Dim intKeyCode As Short = CShort(e.KeyCode)
        ' Modifier flags sit above bit 16 of KeyData. For example, Shift+F12 gives 1 here, so any
        ' held modifier blocks the keys below.
        Dim intShift As Short = CShort(e.KeyData \ 65536)

        If e.Modifiers = Keys.Control Then
            intCtrl = 1
        Else
            intCtrl = 0
        End If

        If intCtrl = 0 AndAlso intShift = 0 Then
            Select Case intKeyCode
                ' F1 through F11 have empty cases, so only F12 acts. F10 never arrives here
                ' because ProcessCmdKey takes it first.
                Case Keys.F1
                Case Keys.F2
                Case Keys.F3
                Case Keys.F4
                Case Keys.F5
                Case Keys.F6
                Case Keys.F7
                Case Keys.F8
                Case Keys.F9
                Case Keys.F10
                Case Keys.F11
                Case Keys.F12
                    If Not ComMjMsgBox.P_MsgYorN("画面を閉じてよろしいですか？", 0, 1) Then
                        Exit Sub
                    End If
                    Me.Close()
            End Select
        End If
    End Sub

    Private Sub ComRptAtesakiMfLineForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The form sees keys first, so F12 works even while the viewer has focus.
        Me.KeyPreview = True
        Me.Text = "Preview"
        Me.WindowState = FormWindowState.Maximized
        Try
            Dim rpt As New ComRptAtesakiMfLine
            Viewer1.Document = rpt.Document
            rpt.Run(True)
            Viewer1.ReportViewer.Zoom = -2.0F
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text)
        End Try
    End Sub

    Private Sub ComRptAtesakiMfLineForm_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' With a factor of 1.0, a form 800 high and 1000 wide gives a viewer 760 high and 990
        ' wide.
        Viewer1.Height = CInt(Me.Height - 40 * ComMjVariable.PubDblAdjustFactor)
        Viewer1.Width = CInt(Me.Width - 10 * ComMjVariable.PubDblAdjustFactor)
    End Sub

    Private Sub S_CmdF10KeyRun()
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Returning True marks F10 as handled, so it never raises KeyDown.
        If keyData = Keys.F10 Then
            S_CmdF10KeyRun()
            Return True
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function
End Class
