''' <summary>
''' Shows the ComRptDtOrderLineB report in a maximized preview window and puts the usual default
''' printer back when the window closes. Load creates the report, binds its Document to Viewer1 and
''' then runs it. Resize keeps Viewer1 in step with the form size, scaled by PubDblAdjustFactor. F12
''' with no modifier keys closes the window after a yes/no prompt, and F10 is caught before normal
''' key handling.
''' </summary>
Public Class ComRptDtOrderLineBForm
    Inherits System.Windows.Forms.Form


    Private Sub ComRptDtOrderLineBForm_ForeColorChanged(sender As Object, e As EventArgs) Handles Me.ForeColorChanged

    End Sub

    Private Sub ComRptDtOrderLineBForm_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        '初期プリンタ以外の時、通常使うプリンタに設定
        If PubStrUsingPrinter <> "" And PubStrDefaultPrinter <> "" Then
            If MjComPrinter.P_PrinterSetUsing(PubStrDefaultPrinter) = False Then
                Call ComMjMsgBox.S_MsgBox("通常使うプリンタへの戻し設定失敗" _
                                              & Chr(13) & Chr(10) & "現在使用中のプリンタで処理を継続します。" _
                                              , "S", 1)
            End If
        End If
        'フォームオブジェクトの破棄
        Me.Dispose()
    End Sub

    Private Sub ComRptDtOrderLineBForm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim intK As Short = e.KeyCode
        Dim intShift As Short
        Dim intRepeat As Short

        ' KeyData divided by &H10000 leaves the modifier bits, so Shift gives 1 and Ctrl+F12 gives
        ' 2; F12 acts only when this is 0.
        intShift = CShort(e.KeyData \ &H10000)
        If e.Modifiers = Keys.Control Then
            intRepeat = 1
        Else
            intRepeat = 0
        End If
        If intRepeat = 0 And intShift = 0 Then
            Select Case intK
                Case System.Windows.Forms.Keys.F12
                    If (ComMjMsgBox.P_MsgYorN("画面を閉じてよろしいですか？", 0, 1)) = False Then
                        Exit Sub
                    End If
                    Me.Close()
            End Select
        End If

    End Sub

    Private Sub ComRptDtOrderLineBForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim rpt As ComRptDtOrderLineB

        ' KeyPreview lets the form see F12 even while Viewer1 has focus.
        Me.KeyPreview = True
        Me.Text = "Preview"
        Me.WindowState = FormWindowState.Maximized
        Try
            rpt = New ComRptDtOrderLineB()
            Me.Viewer1.Document = rpt.Document
            rpt.Run(True)
            Viewer1.ReportViewer.Zoom = -2.0
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, Me.Text)
        End Try
    End Sub

    Private Sub ComRptDtOrderLineBForm_MouseCaptureChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseCaptureChanged

    End Sub

    Private Sub ComRptDtOrderLineBForm_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' With a factor of 1.0 the viewer is 40 pixels shorter and 10 pixels narrower than the
        ' form.
        Viewer1.Height = Me.Height - (40 * PubDblAdjustFactor)
        Viewer1.Width = Me.Width - (10 * PubDblAdjustFactor)
    End Sub

    Private Sub S_CmdF10KeyRun()

    End Sub

    ''' <summary>
    ''' Because keyData includes modifiers, only bare F10 matches, and returning True stops further
    ''' handling of that key.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Select Case keyData
            Case Keys.F10
                S_CmdF10KeyRun()
                Return True

        End Select
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

End Class
