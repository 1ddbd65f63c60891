' Handles shutdown and function-key routing for the main form. Closing is refused while
' ObjShtEntryMode is 2 or 3. Once the form has closed, the database is closed, an ini file named
' after the application title is deleted if present, and the form is disposed. KeyDown splits keys
' by modifier state and sends F-keys to the matching enabled CmdFkey or BtnPic button handler.
Option Strict Off
Option Explicit On
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType


Imports Microsoft.Win32

Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 終了処理
    ''' </summary>
    Private Sub frm_Main_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        'ADOデータベースを閉じる
        Call ComMjOLE.S_JetMdbCloseDataMdb()


        'iniファイルが作られていれば消去する
        Try
            ' Dir returns an empty string when the file is absent, so Kill runs only for an
            ' existing file; the empty Catch lets closing finish even if deletion fails.
            If Dir(My.Application.Info.Title & ".ini") <> "" Then
                Kill(My.Application.Info.Title & ".ini")

            End If
        Catch ex As Exception

        End Try

        Me.Dispose()

    End Sub

    ''' <summary>
    ''' フォームクローズ
    ''' </summary>
    Private Sub frm_Main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Setting Cancel keeps the form open, so FormClosed and its cleanup do not run in these
        ' modes.
        If ObjShtEntryMode = 2 Or ObjShtEntryMode = 3 Then
            e.Cancel = True
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' 特定のキーを押したときの挙動を突っ込む
    ''' </summary>
    Private Sub frm_Main_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Dim iKeyCode As Short = CType(e.KeyCode, Short)    'KeyCode
        ' Modifier flags sit above bit 16 of KeyData (Shift &H10000, Control &H20000, Alt
        ' &H40000), so integer division leaves 1, 2, 4 or their sum; e.g. Ctrl+F5 gives &H20074 \
        ' &H10000 = 2.
        Dim iKeyData As Short = CType(e.KeyData \ &H10000, Short)    'ShiftKey
        Dim iWork As Short                       'CtrlKey

        ' Modifiers equals Keys.Control only when Ctrl is the sole modifier, so Ctrl+Shift leaves
        ' iWork at 0.
        If e.Modifiers = Keys.Control Then iWork = 1 Else iWork = 0 'CTRL

        ' Plain F-keys with no modifier held.
        If iWork = 0 And iKeyData = 0 Then     'テキスト入力処理
            Select Case iKeyCode
                Case Keys.F1
                    If CmdFkey1.Enabled = True Then Call CmdFkey_Click(CmdFkey1, e)
                Case Keys.F2
                    If CmdFkey2.Enabled = True Then Call CmdFkey_Click(CmdFkey2, e)
                Case Keys.F3
                    If CmdFkey3.Enabled = True Then Call CmdFkey_Click(CmdFkey3, e)
                Case Keys.F4
                    If CmdFkey4.Enabled = True Then Call CmdFkey_Click(CmdFkey4, e)
                Case Keys.F5
                    If CmdFkey5.Enabled = True Then Call CmdFkey_Click(CmdFkey5, e)
                Case Keys.F6
                    If CmdFkey6.Enabled = True Then Call CmdFkey_Click(CmdFkey6, e)
                Case Keys.F7
                    If CmdFkey7.Enabled = True Then Call CmdFkey_Click(CmdFkey7, e)
                Case Keys.F8
                    If CmdFkey8.Enabled = True Then Call CmdFkey_Click(CmdFkey8, e)
                Case Keys.F9
                    If CmdFkey9.Enabled = True Then Call CmdFkey_Click(CmdFkey9, e)
                Case Keys.F10
                    ' F10 runs S_CmdF10KeyRun directly instead of going through CmdFkey_Click like
                    ' the other keys.
                    If CmdFkey10.Enabled = True Then Call S_CmdF10KeyRun()
                Case Keys.F11
                    If CmdFkey11.Enabled = True Then Call CmdFkey_Click(CmdFkey11, e)
                Case Keys.F12
                    If CmdFkey12.Enabled = True Then Call CmdFkey_Click(CmdFkey12, e)
            End Select

        ElseIf iWork = 0 Then
            ' Reached with any modifier combination other than Ctrl alone, such as Shift (1), Alt
            ' (4) or Ctrl+Shift (3); only F1–F5 trigger an action.
            Select Case iKeyCode
                Case Keys.F1 : If BtnPic1.Enabled = True Then Call BtnPic_Click(BtnPic1, e)
                Case Keys.F2 : If BtnPic2.Enabled = True Then Call BtnPic_Click(BtnPic2, e)
                Case Keys.F3 : If BtnPic3.Enabled = True Then Call BtnPic_Click(BtnPic3, e)
                Case Keys.F4 : If BtnPic4.Enabled = True Then Call BtnPic_Click(BtnPic4, e)
                Case Keys.F5 : If BtnPic5.Enabled = True Then Call BtnPic_Click(BtnPic5, e)
                Case Keys.F6
                Case Keys.F7
                Case Keys.F8

            End Select

        ElseIf iKeyData = 2 Then     'Ctrlキーが押されている場合
            ' Reached only with Ctrl alone, where iKeyData is always 2; every case is empty, so no
            ' action results.
            Select Case iKeyCode
                Case Keys.F12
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

            End Select

        End If

    End Sub

End Class
