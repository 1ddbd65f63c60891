' Handles closing and function-key input for the entry form, and runs the F10 save sequence.
' Keystrokes reaching the form are routed by function key and modifier to the matching CmdFkey
' button handler, with F10 going to S_CmdF10KeyRun and Ctrl+F5 to S_SetFromNrkHojoPre.
' S_CmdF10KeyRun validates, updates, reports the outcome, reloads the record read-only and closes
' the form. ObjIntJobMode is shared state: FormClosing refuses to close while it is 2 or 3, so the
' save routine moves it to 0 and then 1 before calling Close. Once closed, the form shows the main
' form again and disposes itself.
Imports System
Imports System.Data.OleDb
Imports System.Array

Imports FarPoint.Win
Imports FarPoint.Win.Spread

Partial Public Class frm_Entry
    Inherits System.Windows.Forms.Form


#Region " Windows フォーム デザイナで生成されたコード "

    Public WithEvents txtBoughtCustomerBD As System.Windows.Forms.TextBox
    Public WithEvents txtNote2 As System.Windows.Forms.TextBox
    Public WithEvents txtNote1 As System.Windows.Forms.TextBox
    Public WithEvents txtFlg2 As System.Windows.Forms.TextBox
#End Region

#Region "グローバル変数定義"

    Private WithEvents clsTextBox1FuriB As ClsComMjIMEcontrol.Furigana
    Private WithEvents clsTextBox1FuriS As ClsComMjIMEcontrol.Furigana

#End Region

    Private Sub frm_Entry_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' This runs only after the close has gone through, and the main form is brought back
        ' before this instance is released.
        My.Forms.frm_Main.Show()
        Me.Dispose()

    End Sub

    Private Sub frm_Entry_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Modes 2 and 3, which the save routine reports as add and update, block closing. Modes 0
        ' and 1 let the form close.
        If ObjIntJobMode = 2 Or ObjIntJobMode = 3 Then
            e.Cancel = True

            Exit Sub
        End If

    End Sub

    Private Sub frm_Entry_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Dim shtCtrlkeyflg As Int16
        Dim shtKeyCode As Int16
        Dim shtModifiers As Int16

        'キーコードとキーデータを取得
        shtKeyCode = CType(e.KeyCode, Int16)
        ' KeyData holds the modifier flags above the low 16 bits, so integer division by &H10000
        ' leaves only them; Shift+F1 gives (&H10000 + &H70) \ &H10000 = 1, and plain F1 gives 0.
        shtModifiers = CType(CType(e.KeyData, Int32) \ &H10000, Int16)

        ' Only Control alone sets the flag. Ctrl+Shift fails this equality and falls into the
        ' non-zero modifier branch, where no case acts.
        If e.Modifiers = Keys.Control Then
            shtCtrlkeyflg = 1
        Else
            shtCtrlkeyflg = 0
        End If

        If shtCtrlkeyflg = 0 Then

            ' An unmodified F-key acts only when its button is enabled, so a disabled button
            ' cannot be reached from the keyboard either.
            If shtModifiers = 0 Then
                Select Case shtKeyCode

                    Case Keys.F1 'Ｆ１
                        If CmdFkey1.Enabled = True Then Me.CmdFkey_Click(CmdFkey1, e)

                    Case Keys.F2 'Ｆ２
                        If CmdFkey2.Enabled = True Then Me.CmdFkey_Click(CmdFkey2, e)

                    Case Keys.F3 'Ｆ３
                        If CmdFkey3.Enabled = True Then Me.CmdFkey_Click(CmdFkey3, e)

                    Case Keys.F4 'Ｆ４
                        If CmdFkey4.Enabled = True Then Me.CmdFkey_Click(CmdFkey4, e)

                    Case Keys.F5 'Ｆ５
                        If CmdFkey5.Enabled = True Then Me.CmdFkey_Click(CmdFkey5, e)

                    Case Keys.F6 'Ｆ６
                        If CmdFkey6.Enabled = True Then Me.CmdFkey_Click(CmdFkey6, e)

                    Case Keys.F7 'Ｆ７
                        If CmdFkey7.Enabled = True Then Me.CmdFkey_Click(CmdFkey7, e)

                    Case Keys.F8 'Ｆ８
                        If CmdFkey8.Enabled = True Then Me.CmdFkey_Click(CmdFkey8, e)

                    Case Keys.F9 'Ｆ９
                        If CmdFkey9.Enabled = True Then Me.CmdFkey_Click(CmdFkey9, e)

                    Case Keys.F10 'Ｆ１０
                        ' F10 goes straight to the save routine instead of through CmdFkey_Click.
                        If CmdFkey10.Enabled = True Then Me.S_CmdF10KeyRun()

                    Case Keys.F11 'Ｆ１１
                        If CmdFkey11.Enabled = True Then Me.CmdFkey_Click(CmdFkey11, e)

                    Case Keys.F12 'Ｆ１２
                        If CmdFkey12.Enabled = True Then Me.CmdFkey_Click(CmdFkey12, e)

                End Select
            Else
                ' F1 to F8 with Shift or Alt are caught here, but no case does anything.
                Select Case shtKeyCode

                    Case Keys.F1 'Ｆ１

                    Case Keys.F2 'Ｆ２

                    Case Keys.F3 'Ｆ３

                    Case Keys.F4 'Ｆ４

                    Case Keys.F5 'Ｆ５

                    Case Keys.F6 'Ｆ６

                    Case Keys.F7 'Ｆ７

                    Case Keys.F8 'Ｆ８

                End Select
            End If

        Else

            Select Case shtKeyCode
                Case Keys.F11 'Ｃｔｒｌ＋Ｆ１１

                Case Keys.F12 'Ｃｔｒｌ＋Ｆ１２

                Case Keys.F1 'Ｃｔｒｌ＋Ｆ１

                Case Keys.F2 'Ｃｔｒｌ＋Ｆ２

                Case Keys.F3 'Ｃｔｒｌ＋Ｆ３

                Case Keys.F4 'Ｃｔｒｌ＋Ｆ４

                Case Keys.F5 'Ｃｔｒｌ＋Ｆ５
                    ' This is the only Ctrl combination that has an action.
                    S_SetFromNrkHojoPre()

                Case Keys.F6 'Ｃｔｒｌ＋Ｆ６

                Case Keys.F7 'Ｃｔｒｌ＋Ｆ７

                Case Keys.F8 'Ｃｔｒｌ＋Ｆ８

                Case Keys.F9 'Ｃｔｒｌ＋Ｆ９

                Case Keys.F10 'Ｃｔｒｌ＋Ｆ１０

            End Select

        End If

    End Sub



    ''' <summary>
    ''' CmdF10ボタン押下処理
    ''' </summary>
    Private Sub S_CmdF10KeyRun()

        ' The button is checked again because the key handler can also call this routine, and the
        ' button must also be visible.
        If CmdFkey10.Enabled = False Or CmdFkey10.Visible = False Then Exit Sub

        'データチェック
        If Not P_DataCheck() Then
            lblInfo.Text = "エラーがあります。"
            lblInfo.ForeColor = System.Drawing.Color.Red
            Exit Sub
        End If

        'メッセージクリア
        lblInfo.Text = ""

        'データ更新
        If Not P_Update() Then
            lblInfo.Text = "更新エラーが発生しました。 再度更新要求するか中止終了して下さい。"
            lblInfo.ForeColor = System.Drawing.Color.Red
            ' On failure ObjIntJobMode is left unchanged, so the form stays in add or update mode
            ' and FormClosing keeps refusing to close it.
            Call ComMjMsgBox.S_MsgBox("更新エラーが発生しました。 再度更新要求するか中止終了して下さい。", "S", 1)
            Exit Sub
        End If

        'メッセージクリア
        lblInfo.Text = ""

        '完了メッセージ表示
        Dim strMsg As String = ""
        ' Only modes 2 and 3 produce text. Any other mode leaves strMsg empty and the label blank.
        Select Case ObjIntJobMode
            Case 2
                lblInfo.Text = "追加 しました。"
                strMsg = "追加 しました。" & vbCrLf & vbCrLf
            Case 3
                lblInfo.Text = "更新 しました。"
                strMsg = "更新 しました。" & vbCrLf & vbCrLf
        End Select

        lblInfo.ForeColor = System.Drawing.Color.Blue

        Call ComMjMsgBox.S_MsgBox(strMsg, "I", 1)

        'ジャンプ要求元のフォームへ戻る
        ComMjVariable.PubStrSelectIndex1 = txtIdKey.Text

        ' The form leaves add/update mode before it is cleared and reloaded.
        ObjIntJobMode = 0

        Call S_SettingComboList()
        Call S_FormClear(True)
        Call S_FormReadOnly(True)

        ' The key saved before the clear is put back so that P_FormSet can reload the record just
        ' written.
        txtIdKey.Text = ComMjVariable.PubStrSelectIndex1
        If Not P_FormSet() Then
            ' If the reload fails, the routine exits with mode 0, so the form stays open but can
            ' now be closed.
            Call ComMjMsgBox.S_MsgBox("データ表示エラー", "S", 1)
            Exit Sub
        End If

        ' Mode 1 is the inquiry mode named in the title. Because it is neither 2 nor 3, the Close
        ' below passes FormClosing.
        ObjIntJobMode = 1
        Me.Text = strFrmTitla & " 照会 モード"

        ' This flag is set only after a successful save and reload, just before the form closes.
        ComMjVariable.PubBlnCtrl001 = True


        Me.Close()

    End Sub


End Class
