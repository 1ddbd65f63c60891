' Shows a report preview: loading builds a ComRptDtOrderLine report, binds its document to
' Viewer1, runs it and maximizes the window. Resizing keeps the viewer inside the form by margins
' scaled with the shared PubDblAdjustFactor. Bare F12 asks for confirmation and closes, F10 is
' caught in ProcessCmdKey before KeyDown, and closing only disposes the form, with no printer
' switch.
Option Strict Off
Option Explicit On

Public Class ComRptDtOrderLineForm

    Private Sub ComRptDtOrderLineForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub ComRptDtOrderLineForm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = e.KeyCode
        ' Dividing by &H10000 leaves only the modifier bits, e.g. Shift+F12 gives 1, so only an
        ' unmodified F12 reaches the Select below.
        Dim shift As Short = e.KeyData \ &H10000

        Dim CFkey As Short
        '【使用しているキーイベントの引数「KeyEventArgs　e」】
        '　e.KeyCode     :キー押下時のキーコード
        '　e.KeyData \ &H10000 :シフト状態（シフト=1,Ctrl=2,Alt=4）
        '　e.Modifiers = Keys.Shift   :シフトキーの状態　（単体の判断はこちらで）
        '　e.Modifiers = Keys.Control :Ctrlキーの状態　（単体の判断はこちらで）
        '　e.Modifiers = Keys.Alt     :Altキーの状態　（単体の判断はこちらで）
        '　e.Control   :Ctrlキーの状態（String で戻る）
        '　e.Alt      :Altキーの状態（String で戻る）
        '　e.Shift    :シフトキーの状態（String で戻る）
        '　複合キーは、Shift Or Keys.Control などと記述
        '【Ctrlキーが押された場合の処理：CFKey】
        If e.Modifiers = System.Windows.Forms.Keys.Control Then
            CFkey = 1
        Else
            CFkey = 0
        End If
        '【シフトキーが押された場合の処理】
        If CFkey = 0 And shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.F12
                    ' If the user declines, Exit Sub leaves the preview open; otherwise Close
                    ' raises FormClosed, which disposes the form.
                    If ComMjMsgBox.P_MsgYorN("画面を閉じてよろしいですか？", 0, 1) = False Then : Exit Sub : End If
                    Me.Close()
            End Select
        End If

    End Sub

    '----------------------------------------------------------------------
    '　機能：FrmRptLine_Loadイベントデリゲートメソッド
    '　引数：sender                 : 
    '　　　：e              As      : 
    '　備考：処理概要(必要なら）
    '----------------------------------------------------------------------
    Private Sub ComRptDtOrderLineForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Without KeyPreview, keys pressed while Viewer1 has focus would not reach the form's
        ' KeyDown.
        Me.KeyPreview = True
        Me.Text = "Preview"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized

        Try
            Dim rptComRpt As New ComRptDtOrderLine
            '１ページ目表示
            Me.Viewer1.Document = rptComRpt.Document
            ' The viewer is bound to the report's document before Run fills it with pages.
            rptComRpt.Run(True)
            Me.Viewer1.ReportViewer.Zoom = CType(-2, Single)
        Catch exc As Exception
            ' A failure while creating or running the report is shown in a message box titled
            ' Preview, and the form stays open.
            MessageBox.Show(exc.Message, Me.Text)
        End Try


    End Sub

    Private Sub ComRptDtOrderLineForm_Resize(sender As Object, e As System.EventArgs) Handles MyBase.Resize

        ' Both margins scale with PubDblAdjustFactor and the Double result is converted to Integer
        ' under Option Strict Off, e.g. factor 1.5 on an 800 by 600 form gives 600 - 60 = 540 high
        ' and 800 - 15 = 785 wide.
        Me.Viewer1.Height = Me.Height - 40 * ComMjVariable.PubDblAdjustFactor

        Me.Viewer1.Width = Me.Width - 10 * ComMjVariable.PubDblAdjustFactor

    End Sub
    '----------------------------------------------------------------------
    '　機能：ｆ１０ボタン押下処理 
    '　引数：なし
    '　備考：
    '----------------------------------------------------------------------
    Private Sub S_CmdF10KeyRun()

    End Sub
    '----------------------------------------------------------------------
    '　機能　　：マクロキー制御処理 
    '　返り値　：なし
    '　機能説明：キーイベントプロシージャオーバーライド  
    '----------------------------------------------------------------------
    Protected Overrides Function ProcessCmdKey( _
   ByRef msg As System.Windows.Forms.Message, _
   ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Select Case keyData
            Case System.Windows.Forms.Keys.F10
                S_CmdF10KeyRun()
                ' True tells the framework F10 is handled, so it is not processed further.
                Return True
        End Select
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

End Class
