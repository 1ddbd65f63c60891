' Handles the main form's life-cycle and keyboard events. Closing is refused while ObjShtEntryMode
' is 2 or 3. Once the form has closed, the handler closes the Jet MDB connections through
' ComMjOLE, resets a job-mode entry in Environ.ini and disposes the form. Unmodified F1–F12
' presses are routed to the matching enabled CmdFkey button's click handler, so keys and buttons
' share one code path.
Option Strict Off
Option Explicit On
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win
Imports CTM00010.ClsComMjIMEcontrol
Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that handlers elsewhere in the partial class can bind to these
    ''' controls with Handles clauses.
    ''' </summary>
    Public WithEvents CmbNyukinKbn As System.Windows.Forms.ComboBox
    Public WithEvents Label60 As System.Windows.Forms.Label

    'NO MDB OPEN FLAG()
    Private Sub frm_Main_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub frm_Main_BindingContextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.BindingContextChanged

    End Sub

    Private Sub frm_Main_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed

    End Sub

    ''' <summary>
    ''' Runs only after FormClosing has let the close through.
    ''' </summary>
    Private Sub frm_Main_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The wait cursor covers the MDB close calls and is reset to the default before the INI
        ' write.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        ComMjOLE.S_JetMdbCloseDataMdb()
        ' The second MDB is closed only when ObjblnPostNoMdbMyOpen is True, so a database that was
        ' never opened is not closed.
        If ObjblnPostNoMdbMyOpen = True Then ComMjOLE.S_JetMdbClosePostNoMdb()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        ' Writes "0" to LineFormJobMode in the section named by the application title, inside
        ' Environ.ini under PubStrCurrentPath. The value is written on every close, whatever it
        ' held before.
        ComMjAPI.P_IniWrite(ComMjVariable.PubStrCurrentPath + "Environ.ini", My.Application.Info.Title, "LineFormJobMode", "0")
        Me.Dispose()
    End Sub

    Private Sub frm_Main_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Any other value of ObjShtEntryMode lets the close continue to FormClosed. Or evaluates
        ' both sides, which is harmless here because both are plain comparisons.
        If ObjShtEntryMode = 2 Or ObjShtEntryMode = 3 Then

            e.Cancel = True
            Exit Sub

        End If


    End Sub

    Private Sub frm_Main_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleCreated

    End Sub

    Private Sub frm_Main_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Dim KeyCode As Short = e.KeyCode
        ' Modifier bits sit above the low 16 bits of KeyData, so integer division by &H10000 gives
        ' 1 for Shift, 2 for Ctrl and 4 for Alt, summed. For example, Shift+F3 is &H10072, which
        ' gives 1.
        Dim Shift As Short = e.KeyData \ &H10000
        Dim intProcCtrlFlg As Short

        ' Only a press whose sole modifier is Ctrl sets the flag, and such presses are then
        ' ignored entirely.
        If e.Modifiers = Keys.Control Then
            intProcCtrlFlg = 1
        Else
            intProcCtrlFlg = 0
        End If

        If intProcCtrlFlg = 0 Then
            ' A value of 0 means no modifier was held. Each F-key fires its button's handler only
            ' if that button is enabled, so disabled functions cannot be reached from the
            ' keyboard.
            If Shift = 0 Then
                Select Case KeyCode
                    Case System.Windows.Forms.Keys.F1
                        If CmdFkey1.Enabled = True Then
                            CmdFkey_Click(CmdFkey1, e)
                        End If
                    Case System.Windows.Forms.Keys.F2
                        If CmdFkey2.Enabled = True Then
                            CmdFkey_Click(CmdFkey2, e)
                        End If
                    Case System.Windows.Forms.Keys.F3
                        If CmdFkey3.Enabled = True Then
                            CmdFkey_Click(CmdFkey3, e)
                        End If
                    Case System.Windows.Forms.Keys.F4
                        If CmdFkey4.Enabled = True Then
                            CmdFkey_Click(CmdFkey4, e)
                        End If
                    Case System.Windows.Forms.Keys.F5
                        If CmdFkey5.Enabled = True Then
                            CmdFkey_Click(CmdFkey5, e)
                        End If
                    Case System.Windows.Forms.Keys.F6
                        If CmdFkey6.Enabled = True Then
                            CmdFkey_Click(CmdFkey6, e)
                        End If
                    Case System.Windows.Forms.Keys.F7
                        If CmdFkey7.Enabled = True Then
                            CmdFkey_Click(CmdFkey7, e)
                        End If
                    Case System.Windows.Forms.Keys.F8
                        If CmdFkey8.Enabled = True Then
                            CmdFkey_Click(CmdFkey8, e)
                        End If
                    Case System.Windows.Forms.Keys.F9
                        If CmdFkey9.Enabled = True Then
                            CmdFkey_Click(CmdFkey9, e)
                        End If
                    Case System.Windows.Forms.Keys.F10
                        If CmdFkey10.Enabled = True Then
                            ' F10 is the one key that calls S_CmdF10KeyRun instead of
                            ' CmdFkey_Click.
                            S_CmdF10KeyRun()
                        End If
                    Case System.Windows.Forms.Keys.F11
                        If CmdFkey11.Enabled = True Then
                            CmdFkey_Click(CmdFkey11, e)
                        End If
                    Case System.Windows.Forms.Keys.F12
                        If CmdFkey12.Enabled = True Then
                            CmdFkey_Click(CmdFkey12, e)
                        End If
                End Select
            Else
                ' Presses with Shift, Alt or mixed modifiers land here, and every case is empty,
                ' so they do nothing.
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
