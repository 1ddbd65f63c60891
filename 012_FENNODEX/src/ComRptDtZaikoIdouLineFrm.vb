' Shows a ComRptDtZaikoIdouLine report in a maximized preview window. On load the report's
' document is bound to Viewer1, the report is run in preview mode and the zoom is set to whole
' page. Resizing keeps the viewer fitted to the form. An unmodified F12 asks for confirmation
' before closing, and closing disposes the form.
Imports CASTCommon
Public Class ComRptDtZaikoIdouLineFrm

    Private Sub ComRptDtZaikoIdouLineFrm_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'レポート用フォームのレポートの破棄による不正終了防止用
        Dispose()
    End Sub

    Private Sub ComRptDtZaikoIdouLineFrm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim intCTL As Short = 0
        Dim intKeyCode As Short = CType(e.KeyCode, Short)  'キーコード取得
        ' Dividing KeyData by &H10000 leaves only the modifier bits: Shift gives 1, Ctrl 2 and Alt
        ' 4. For example, Ctrl+F12 gives 2, so any modifier, Alt included, blocks the F-key
        ' handling below.
        Dim intShift As Short = CType(e.KeyData \ &H10000, Short)  'シフトキー取得

        If e.Modifiers = Keys.Control Then
            intCTL = 1
        End If

        If intCTL = 0 AndAlso intShift = 0 Then  'Shift,Ctrlが押されていない

            Select Case intKeyCode

                ' F1 to F11 have empty cases and do nothing; only F12 reaches the close prompt.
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
                    'ｳｨﾝﾄﾞｳを消すかどうか判断するメッセージボックス
                    If ComMjMsgBox.P_MsgYorN("画面を閉じてよろしいですか？", 0, 1) = False Then
                        Exit Sub
                    Else
                        'ウィンドウを消す
                        Me.Close()
                    End If

            End Select

        End If
    End Sub

    Private Sub ComRptDtZaikoIdouLineFrm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'レポート用フォーム読込
        Dim rpt1 As ComRptDtZaikoIdouLine 'レポート対象

        ' Lets the form see keys before Viewer1 consumes them, which the F12 handler depends on.
        Me.KeyPreview = True
        Me.Text = "Preview"

        Me.WindowState = FormWindowState.Maximized

        Try
            rpt1 = New ComRptDtZaikoIdouLine
            Viewer1.Document = rpt1.Document
            rpt1.Run(True)  'True:プレビュー表示 False:即印刷

            Viewer1.ReportViewer.Zoom = CType(-2, Single)  '-1:ページ幅　-2:ページ

        Catch ex As Exception
            ' Text was already set to "Preview", so errors show under that title.
            System.Windows.Forms.MessageBox.Show(ex.Message, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' The fixed margins leave room for the form's borders; an 800x600 form gives a 790x560 viewer.
    ''' </summary>
    Private Sub ComRptDtZaikoIdouLineFrm_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        'フォームサイズ変更時にViewerコントロールの幅･高さの適正化を行う
        Viewer1.Height = Me.Height - 40
        Viewer1.Width = Me.Width - 10
    End Sub
End Class
