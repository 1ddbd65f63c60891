''' <summary>
''' Shows a report in a maximized preview window and handles the printer and keys around it. Load
''' builds a ComRptAtesakiMfLine report, attaches its document to Viewer1 and runs it, while Resize
''' keeps the viewer sized to the form using the shared PubDblAdjustFactor. Keys reach ProcessCmdKey
''' first, which consumes F10, and then KeyDown, where an unmodified F12 closes the form after
''' confirmation. Closing switches back to the printer in PubStrDefaultPrinter when both printer
''' globals are non-empty, then disposes the form.
''' </summary>
Public Class ComRptAtesakiMfLineForm

    Private Sub ComRptAtesakiMfLineForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        '***************************************
        '*　機能：印刷後処理
        '***************************************

        If PubStrUsingPrinter <> "" And PubStrDefaultPrinter <> "" Then
            '通常使うプリンタの情報に戻る、印刷実行後処理メソッドの実行
            If MjComPrinter.P_PrinterSetUsing(PubStrDefaultPrinter) = False Then
                ' A failed switch only warns the user, and closing still goes ahead with whichever
                ' printer is in use.
                Call ComMjMsgBox.S_MsgBox("通常使うプリンタへの戻し設定失敗" & vbCrLf _
                                     & "現在使用中のプリンタで処理を継続します。", _
                                      "S", 1)
            End If
        End If

        Call Me.Dispose()
    End Sub

    Private Sub ComRptAtesakiMfLineForm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        '***************************************
        '*　機能：キー押下イベント処理
        '***************************************

        Dim intCtrl As Short
        Dim intKey As Short
        Dim intShift As Short

        intKey = CShort(e.KeyCode)
        ' KeyData holds modifier flags above bit 16, so this gives 1 for Shift, 2 for Control, 4
        ' for Alt and 0 with none; Shift+F12 gives 1 and is ignored below.
        intShift = CShort(CInt(e.KeyData) \ 65536)

        If e.Modifiers = Keys.Control Then
            intCtrl = 1
        Else
            intCtrl = 0
        End If

        '       ファンクションキー
        If intCtrl = 0 AndAlso intShift = 0 Then
            Select Case intKey   'キーコード判定
                Case System.Windows.Forms.Keys.F1 To System.Windows.Forms.Keys.F11 'ファンクション
                Case System.Windows.Forms.Keys.F12
                    ' Answering no leaves the form open.
                    If ComMjMsgBox.P_MsgYorN("画面を閉じてよろしいですか？", 0, 1) = False Then
                        Exit Sub    'いいえ の時は処理中止
                    Else
                        Call Me.Close() '画面を閉じる
                    End If
                Case Else
            End Select
        End If
    End Sub

    Private Sub ComRptAtesakiMfLineForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '***************************************
        '*　機能：ロード処理
        '***************************************

        'フォームのキープレビュー
        Me.KeyPreview = True

        'フォームにタイトル設定
        Me.Text = "Preview"

        '最大化
        Me.WindowState = FormWindowState.Maximized

        Try

            Dim nyuka As New ComRptAtesakiMfLine


            '印刷
            Me.Viewer1.Document = nyuka.Document
            nyuka.Run(True)
            Me.Viewer1.ReportViewer.Zoom = -2
            '-----------

        Catch ex As Exception
            ' Any failure while building or running the report is shown in a box titled "Preview",
            ' and the window stays open.
            MessageBox.Show(ex.Message, Me.Text)
        End Try
    End Sub
    Private Sub ComRptAtesakiMfLineForm_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' The margins scale with the factor; at 1.0, a form 600 pixels high gives a viewer 560
        ' pixels high.
        Me.Viewer1.Height = CInt(Me.Height - (40 * PubDblAdjustFactor))
        Me.Viewer1.Width = CInt(Me.Width - (10 * PubDblAdjustFactor))
    End Sub

    Private Sub S_CmdF10KeyRun() '20140311追加
        '*   キー機能：処理実行
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Returning True consumes F10 here, so it never reaches KeyDown or the form's default
        ' handling.
        If keyData = Keys.F10 Then
            Call S_CmdF10KeyRun() 'F10 印字機能
            Return True
        End If

        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function
End Class
