' Form-level event handlers for the processing-selection screen. Closing is refused while
' ObjShtEntryMode is 2 or 3; otherwise FormClosed closes the data database, closes the
' postal-number database only when ObjblnPostNoMdbMyOpen is True, writes "0" to LineFormJobMode in
' Environ.ini and disposes the form. KeyDown turns an F1–F12 press with no modifier into a press
' of the matching function-key button, but only while that button is enabled. Several handlers are
' left empty.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread

Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    '=========================================================================
    '  Source      : frm_Main.frm
    '  Description :処理選択画面
    '=========================================================================

    Public WithEvents CmbNyukinKbn As System.Windows.Forms.ComboBox
    Public WithEvents Label60 As System.Windows.Forms.Label


    Private WithEvents clsTextBox1Furi As CTM00010.ClsComMjIMEcontrol.Furigana

    Private Sub frm_Main_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub frm_Main_BindingContextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.BindingContextChanged

    End Sub
    Private Sub frm_Main_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed

    End Sub
    ''' <summary>
    ''' The wait cursor is shown only while the databases are closed and is reset before the INI
    ''' write.
    ''' </summary>
    Private Sub frm_Main_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'Mouse Icon Change
        Windows.Forms.Cursor.Current = Cursors.WaitCursor

        'Database Close
        S_JetMdbCloseDataMdb()
        ' The postal-number database is closed only when that flag is set, so a close does not
        ' depend on it having been opened.
        If ObjblnPostNoMdbMyOpen = True Then
            S_JetMdbClosePostNoMdb()
        End If

        Windows.Forms.Cursor.Current = Cursors.Default

        'INIファイルに前に処理された帳票情報を書き込み
        P_IniWrite(PubStrCurrentPath & "Environ.ini", My.Application.Info.Title, "LineFormJobMode", "0")

        ' Dispose runs last, after both databases are closed and the INI value is saved.
        Me.Dispose()

    End Sub

    Private Sub frm_Main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Modes 2 and 3 cancel the close outright; any other value lets it go on to FormClosed.
        If ObjShtEntryMode = 2 Or ObjShtEntryMode = 3 Then
            e.Cancel = True
            Exit Sub
        End If

    End Sub
    Private Sub frm_Main_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleCreated


    End Sub

    Private Sub frm_Main_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = CInt(e.KeyCode)
        ' Integer division by &H10000 moves the modifier bits down into a small number: Shift+F5
        ' (&H10074) gives 1, Control gives 2 and Alt gives 4, while a bare key gives 0.
        Dim Shift As Short = e.KeyData \ &H10000
        Dim CntlCode As Short

        ' CntlCode becomes 1 only when Control is the sole modifier. For Ctrl+Shift, Modifiers is
        ' not equal to Control, so CntlCode stays 0 and Shift becomes 3.
        If e.Modifiers = System.Windows.Forms.Keys.Control Then
            CntlCode = 1
        Else
            CntlCode = 0
        End If
        ' Only a key with no modifier at all reaches the function-key dispatch.
        If CntlCode = 0 Then
            If Shift = 0 Then
                'Fkey押下されたときはFkeyメッセージ発生
                Select Case KeyCode
                    Case System.Windows.Forms.Keys.F1
                        ' The button is passed as sender so that CmdFkey_Click can tell which key
                        ' was pressed. The KeyEventArgs is passed on as its EventArgs.
                        If CmdFkey1.Enabled = True Then Call CmdFkey_Click(CmdFkey1, e)
                    Case System.Windows.Forms.Keys.F2
                        If CmdFkey2.Enabled = True Then Call CmdFkey_Click(CmdFkey2, e)
                    Case System.Windows.Forms.Keys.F3
                        If CmdFkey3.Enabled = True Then Call CmdFkey_Click(CmdFkey3, e)
                    Case System.Windows.Forms.Keys.F4
                        If CmdFkey4.Enabled = True Then Call CmdFkey_Click(CmdFkey4, e)
                    Case System.Windows.Forms.Keys.F5
                        If CmdFkey5.Enabled = True Then Call CmdFkey_Click(CmdFkey5, e)
                    Case System.Windows.Forms.Keys.F6
                        If CmdFkey6.Enabled = True Then Call CmdFkey_Click(CmdFkey6, e)
                    Case System.Windows.Forms.Keys.F7
                        If CmdFkey7.Enabled = True Then Call CmdFkey_Click(CmdFkey7, e)
                    Case System.Windows.Forms.Keys.F8
                        If CmdFkey8.Enabled = True Then Call CmdFkey_Click(CmdFkey8, e)
                    Case System.Windows.Forms.Keys.F9
                        If CmdFkey9.Enabled = True Then
                            Call CmdFkey_Click(CmdFkey9, e)
                        End If
                    Case System.Windows.Forms.Keys.F10
                        If CmdFkey10.Enabled = True Then
                            ' F10 runs S_CmdF10KeyRun directly instead of going through
                            ' CmdFkey_Click, although it is still gated on CmdFkey10 being
                            ' enabled.
                            Call S_CmdF10KeyRun()
                        End If
                    Case System.Windows.Forms.Keys.F11
                        If CmdFkey11.Enabled = True Then Call CmdFkey_Click(CmdFkey11, e)

                    Case System.Windows.Forms.Keys.F12

                        If CmdFkey12.Enabled = True Then Call CmdFkey_Click(CmdFkey12, e)
                End Select
            Else
                ' With a modifier held, F1–F8 match empty cases, so they do nothing, just like
                ' every other key.
                Select Case KeyCode
                    Case System.Windows.Forms.Keys.F7
                    Case System.Windows.Forms.Keys.F8
                    Case System.Windows.Forms.Keys.F1
                    Case System.Windows.Forms.Keys.F2
                    Case System.Windows.Forms.Keys.F3
                    Case System.Windows.Forms.Keys.F4
                    Case System.Windows.Forms.Keys.F5
                    Case System.Windows.Forms.Keys.F6
                End Select
            End If
        End If
    End Sub

    Private Sub frm_Main_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

    End Sub

    Private Sub frm_Main_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp


    End Sub

End Class
