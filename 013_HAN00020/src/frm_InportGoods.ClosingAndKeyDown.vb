' Handles the import form's shutdown and keyboard shortcuts. Closing is refused while the shared
' entry mode is 2 or 3. Once the form has closed, it releases the numbering Access connection only
' if this process opened it, removes the application's INI file and disposes the form. F1 to F12
' pressed without modifiers go to the matching enabled function-key button through CmdFkey_Click,
' and F10 goes to S_CmdF10KeyRun, so keyboard and mouse share one handler.
Imports ADODB
Imports System.Windows.Forms.Control
Imports ComiClass
Imports COM00003
'**********************************************************************
'*                             取込モジュール
'**********************************************************************
Partial Public Class frm_InportGoods
    Inherits System.Windows.Forms.Form

    '↓↓2014/12/15 ADD BEGIN
    '↑↑2014/12/15 ADD END

    Private WithEvents clsTextBox1Furi As ClsComMjIMEcontrol.Furigana

    '同一メモリ内ACCESS接続管理(通番マスタファイル) ADD 2016/08/22
    '----------------------------
    'フォームクローズ
    '----------------------------
    Private Sub frm_InportGoods_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The wait cursor is shown only while the shared connection is being closed.
        Cursor.Current = Cursors.WaitCursor
        'アクセスコネクションクローズ 同一メモリ内ACCESS接続管理(通番マスタファイル) ADD 2016/08/22
        If ObjblnPostNoMdbMyOpen = True Then Call ComMjOLE.S_JetMdbClosePostNoMdb()
        Cursor.Current = Cursors.Default

        '××× INIファイルの削除 ×××
        Try
            ' Dir returns an empty string when nothing matches, so Kill runs only for an existing
            ' INI file named after the application title, resolved against the current directory;
            ' any error is swallowed so disposal still happens.
            If Dir(My.Application.Info.Title & ".ini") <> "" Then
                Kill(My.Application.Info.Title & ".ini")
            End If
        Catch ex As Exception
        End Try

        '終了処理
        Me.Dispose()
    End Sub
    '2015/11/12 ADD ST
    '----------------------------
    'クローズボタンの有効化（取込中は無効）
    '----------------------------
    Private Sub frm_InportGoods_FormClosing(ByVal sender As System.Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' Mode 2 (修正) or 3 (削除) keeps the form open, and every other mode lets it close;
        ' FormClosing also fires for code-initiated closes, so these are blocked too, not just the
        ' X button.
        If ObjShtEntryMode = 2 Or ObjShtEntryMode = 3 Then '修正:2 or 削除:3 なら
            e.Cancel = True '閉じる(X)を押させない
        End If
    End Sub
    '2015/11/12 ADD ED
    '----------------------------
    'キー操作制御（F2でポップアップ発生）
    '----------------------------
    Private Sub frm_InportGoods_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        '画面のファンクションキー
        Dim CtrlFlg As Short
        Dim KeyCode As Short = CShort(e.KeyCode)
        ' KeyData keeps modifier flags above the low 16 key bits, so integer division by &H10000
        ' gives 1 for Shift, 2 for Ctrl and 4 for Alt, summed when combined: Shift+F5 gives 1,
        ' Ctrl+Shift+F5 gives 3.
        Dim Shift As Short = CShort(e.KeyData \ &H10000)

        ' CTRLキーが押されている場合
        If e.Modifiers = Keys.Control Then
            CtrlFlg = 1
        Else
            CtrlFlg = 0
        End If

        ' A button fires only with no modifiers; Ctrl with Shift or Alt leaves CtrlFlg at 0 but
        ' makes Shift nonzero, landing in the Else branch.
        If CtrlFlg = 0 Then
            If Shift = 0 Then

                Select Case KeyCode
                    Case System.Windows.Forms.Keys.F1      '_KEYF1

                        ' Checking Enabled first stops a key from triggering an action the screen
                        ' has disabled; the button is sent as sender and the key args as
                        ' EventArgs.
                        If Me.CmdFkey1.Enabled = True Then
                            Call CmdFkey_Click(CmdFkey1, e)
                        End If
                    Case System.Windows.Forms.Keys.F2      '_KEYF2
                        If Me.CmdFkey2.Enabled = True Then
                            Call CmdFkey_Click(CmdFkey2, e)
                        End If
                    Case System.Windows.Forms.Keys.F3      '_KEYF3
                        If Me.CmdFkey3.Enabled = True Then
                            Call CmdFkey_Click(CmdFkey3, e)
                        End If
                    Case System.Windows.Forms.Keys.F4      '_KEYF4
                        If Me.CmdFkey4.Enabled = True Then
                            Call CmdFkey_Click(CmdFkey4, e)
                        End If
                    Case System.Windows.Forms.Keys.F5      '_KEYF5
                        If Me.CmdFkey5.Enabled = True Then
                            Call CmdFkey_Click(CmdFkey5, e)
                        End If
                    Case System.Windows.Forms.Keys.F6      '_KEYF6
                        If Me.CmdFkey6.Enabled = True Then
                            Call CmdFkey_Click(CmdFkey6, e)
                        End If
                    Case System.Windows.Forms.Keys.F7      '_KEYF7
                        If Me.CmdFkey7.Enabled = True Then
                            Call CmdFkey_Click(CmdFkey7, e)
                        End If
                    Case System.Windows.Forms.Keys.F8      '_KEYF8
                        If Me.CmdFkey8.Enabled = True Then
                            Call CmdFkey_Click(CmdFkey8, e)
                        End If
                    Case System.Windows.Forms.Keys.F9      '_KEYF9
                        If Me.CmdFkey9.Enabled = True Then
                            Call CmdFkey_Click(CmdFkey9, e)
                        End If
                    Case System.Windows.Forms.Keys.F10     '_KEYF10
                        If Me.CmdFkey10.Enabled = True Then
                            ' F10 skips CmdFkey_Click and calls S_CmdF10KeyRun, still gated by
                            ' CmdFkey10 being enabled.
                            Call S_CmdF10KeyRun()
                        End If
                    Case System.Windows.Forms.Keys.F11     '_KEYF11
                        If Me.CmdFkey11.Enabled = True Then
                            Call CmdFkey_Click(CmdFkey11, e)
                        End If
                    Case System.Windows.Forms.Keys.F12     '_KEYF12
                        If Me.CmdFkey12.Enabled = True Then
                            Call CmdFkey_Click(CmdFkey12, e)
                        End If
                    Case Else
                End Select
            Else
                ' With Shift or Alt held, the listed function keys match a case but run nothing,
                ' so these presses have no effect here.
                Select Case KeyCode
                    Case System.Windows.Forms.Keys.F7      '_KEYF7
                    Case System.Windows.Forms.Keys.F8      '_KEYF8
                    Case System.Windows.Forms.Keys.F1      '_KEYF1
                    Case System.Windows.Forms.Keys.F2      '_KEYF2
                    Case System.Windows.Forms.Keys.F3      '_KEYF3
                    Case System.Windows.Forms.Keys.F4      '_KEYF4
                    Case System.Windows.Forms.Keys.F5      '_KEYF5
                    Case System.Windows.Forms.Keys.F6      '_KEYF6
                End Select
            End If
        End If
    End Sub

End Class
