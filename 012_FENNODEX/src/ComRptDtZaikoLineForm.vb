''' <summary>
''' Shows one of two reports in a viewer, chosen by two radio buttons that share one CheckedChanged
''' handler. Load turns on key preview, maximizes the window and checks the first button, normally
''' firing that handler so the first report is run at once. Resize keeps the viewer sized to the
''' window. F12 asks before closing, while F10 is taken in ProcessCmdKey before KeyDown can see it.
''' </summary>
Public Class ComRptDtZaikoLineForm

    Private Sub ComRptDtZaikoLineForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub

    Private Sub ComRptDtZaikoLineForm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        '   変数定義
        Dim key As Short                        '   KeyCode
        Dim shift As Short                      '   shift
        Dim SHIFT_CTRL_Value As Short           '   押されたキー

        key = CShort(e.KeyCode)                 '   KeyCodeを取得
        ' Dividing KeyData by 65536 drops the key code and keeps the modifier bits, so Shift+F12
        ' gives 1 and only unmodified keys pass the check below.
        shift = CShort(e.KeyData \ 65536)       '   Shift
        If e.Modifiers = Keys.Control Then
            SHIFT_CTRL_Value = 1
        Else
            SHIFT_CTRL_Value = 0
        End If

        '   キーが押されたとき
        If SHIFT_CTRL_Value = 0 And shift = 0 Then
            '   ファンクションキーによる制御()
            Select Case key
                ' F1 to F11 do nothing; F10 never arrives here because ProcessCmdKey returns True
                ' for it.
                Case Keys.F1 To Keys.F11
                Case Keys.F12
                    If ComMjMsgBox.P_MsgYorN("画面を閉じてよろしいですか？", 0, 1) Then
                        Me.Close()
                    End If
                Case Else
            End Select
        End If

    End Sub

    Private Sub ComRptDtZaikoLineForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        Me.Text = "Preview"
        Me.WindowState = FormWindowState.Maximized

        Me.RadioButton1.Checked = True

    End Sub

    Private Sub ComRptDtZaikoLineForm_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize

        ' Sizes follow the form's outer size, so a 1000 by 700 form gives a 990 by 610 viewer.
        Me.Viewer1.Height = Me.Height - 90
        Me.Viewer1.Width = Me.Width - 10

    End Sub

    Private Sub RadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        RadioButton1.CheckedChanged, _
        RadioButton2.CheckedChanged
        Dim rbtn As RadioButton = TryCast(sender, RadioButton)
        If rbtn Is Nothing Then Exit Sub

        ' Unchecking the other button fires this event too, so skipping it means each switch runs
        ' one report instead of two.
        If Not rbtn.Checked Then Exit Sub

        ' どのボタンが選択されたか確認
        Dim val As Integer
        If Me.RadioButton1.Checked Then
            val = 1
        Else
            val = 2
        End If

        Try
            Select Case val
                Case 2
                    Dim rpt As New ComRptDtZaikoLine2
                    ' The viewer is bound to the report's document before Run(True) fills it.
                    Me.Viewer1.Document = rpt.Document
                    rpt.Run(True)
                    Me.Viewer1.ReportViewer.Zoom = -2

                Case Else
                    Dim rpt As New ComRptDtZaikoLine

                    Me.Viewer1.Document = rpt.Document
                    rpt.Run(True)
                    Me.Viewer1.ReportViewer.Zoom = -2
            End Select

        Catch ex As Exception
            ' Failures from building or running either report are shown to the user instead of
            ' leaving the event handler.
            Debug.Print(ex.Message & Me.Text)
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub S_CmdF10KeyRun()
    End Sub

    Protected Overrides Function ProcessCmdKey( _
        ByRef msg As System.Windows.Forms.Message, _
        ByVal keyData As System.Windows.Forms.Keys) _
        As Boolean

        Select Case keyData
            Case Keys.F10
                S_CmdF10KeyRun()
                Return True
        End Select
        Return MyBase.ProcessCmdKey(msg, keyData)

    End Function

End Class
