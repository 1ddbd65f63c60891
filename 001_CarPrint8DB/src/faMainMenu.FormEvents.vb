' Handles the main menu form's own events: resizing is held to a stored minimum size, closing
' writes a log entry and ends the application, and function keys F1 to F12 are routed to the click
' handlers of the matching CmdFkey buttons. Each key press goes one of three ways by modifier:
' plain, Shift-style or Control. Each way calls its own handler family (CmdFkey_Click,
' CmdFkey_ClickShift or CmdFkey_ClickControl) with the button object and the key event.
Partial Public Class faMainMenu
    Inherits System.Windows.Forms.Form

    'หน้าจอปรับขยาย

    Private Sub faMainMenu_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' A zero in either minimum means no limit is set yet, so the form may shrink freely. Once
        ' both are non-zero, each dimension is clamped on its own: dragging to 500 wide against a
        ' minimum of 640 snaps the width back to 640 and leaves the height alone.
        If ObjIntMinWidth = 0 Or ObjIntMinHeight = 0 Then Exit Sub
        If Me.Width < ObjIntMinWidth Then Me.Width = ObjIntMinWidth
        If Me.Height < ObjIntMinHeight Then Me.Height = ObjIntMinHeight
    End Sub

    Private Sub faMainMenu_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The control flag and log memo are set before S_PutLogCP8DB011Control is called, so both
        ' values are already in place when it runs.
        PubStrCtrl001 = "E"
        PubStrLogMemo = ""
        S_PutLogCP8DB011Control()
        ' After disposal, End stops the whole process at once, so closing this form ends the
        ' program even if other forms are open.
        Me.Dispose()
        End
    End Sub
    'Init: ของ Key
#Region "KeyDown"
    Private Sub faMainMenu_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Integer division by &H10000 turns the modifier bits into a small number: Shift alone
        ' gives 1, Control alone 2, Control+Shift 3 and Alt 4. Any non-zero value other than plain
        ' Control therefore takes the Shift route below.
        Dim shift As Short = CShort(e.Modifiers \ &H10000) 'shift = 1 when SHIFT is pressed
        Dim KeyCode As Short = e.KeyCode
        Dim Mcontrol As Short
        ' Only Control with no other modifier counts. Control+Shift leaves Mcontrol at 0 and, with
        ' shift = 3, is handled by the Shift route.
        If e.Modifiers = Keys.Control Then
            Mcontrol = 1
        Else
            Mcontrol = 0
        End If


        If Mcontrol = 0 Then
            If shift = 0 Then
                Select Case KeyCode
                    Case Keys.F1
                        Call CmdFkey_Click(CmdFkey1, e)

                    Case Keys.F2
                        Call CmdFkey_Click(CmdFkey2, e)

                    Case Keys.F3
                        Call CmdFkey_Click(CmdFkey3, e)

                    Case Keys.F4
                        Call CmdFkey_Click(CmdFkey4, e)

                    Case Keys.F5
                        Call CmdFkey_Click(CmdFkey5, e)
                    Case Keys.F6
                        Call CmdFkey_Click(CmdFkey6, e)
                    Case Keys.F7
                        Call CmdFkey_Click(CmdFkey7, e)

                    Case Keys.F8
                        Call CmdFkey_Click(CmdFkey8, e)


                    Case Keys.F9
                        Call CmdFkey_Click(CmdFkey9, e)

                    ' Plain F10 runs S_CmdF10KeyRun instead of a CmdFkey10 click handler, unlike
                    ' the Shift and Control routes.
                    Case Keys.F10


                        Call S_CmdF10KeyRun()


                        ' Every F10 branch sends ESC afterwards, on Windows only (it closes the menu
                        ' that Windows opens on F10), and a SendKeys error is ignored so the key
                        ' handler still finishes. Mono opens no such menu, and its SendKeys makes the
                        ' ESC a key with key code 0, which libX11's input method takes for a composed
                        ' string of its own and can crash the program on.
                        On Error Resume Next
                        If Type.GetType("Mono.Runtime") Is Nothing Then
                            SendKeys.Send("{ESC}")
                        End If
                        ' Normal error raising is restored so that later errors in this handler
                        ' are not skipped.
                        On Error GoTo 0

                    Case Keys.F11
                        Call CmdFkey_Click(CmdFkey11, e)
                    Case Keys.F12
                        Call CmdFkey_Click(CmdFkey12, e)

                End Select
            Else


                ' This route has no F12 case, so F12 with Shift or Alt does nothing.
                Select Case KeyCode
                    Case Keys.F1
                        Call CmdFkey_ClickShift(CmdFkey1, e)

                    Case Keys.F2
                        Call CmdFkey_ClickShift(CmdFkey2, e)

                    Case Keys.F3
                        Call CmdFkey_ClickShift(CmdFkey3, e)

                    Case Keys.F4
                        Call CmdFkey_ClickShift(CmdFkey4, e)

                    Case Keys.F5
                        Call CmdFkey_ClickShift(CmdFkey5, e)
                    Case Keys.F6
                        Call CmdFkey_ClickShift(CmdFkey6, e)
                    Case Keys.F7
                        Call CmdFkey_ClickShift(CmdFkey7, e)

                    Case Keys.F8
                        Call CmdFkey_ClickShift(CmdFkey8, e)


                    Case Keys.F9
                        Call CmdFkey_ClickShift(CmdFkey9, e)

                    Case Keys.F10

                        Call CmdFkey_ClickShift(CmdFkey10, e)


                        On Error Resume Next
                        If Type.GetType("Mono.Runtime") Is Nothing Then
                            SendKeys.Send("{ESC}")
                        End If
                        On Error GoTo 0

                    Case Keys.F11
                        Call CmdFkey_ClickShift(CmdFkey11, e)
                End Select
            End If

        Else

            ' Reached only with exactly Control held. All twelve function keys map to
            ' CmdFkey_ClickControl, and any other key passes through with no action.
            Select Case KeyCode
                Case Keys.F1
                    Call CmdFkey_ClickControl(CmdFkey1, e)

                Case Keys.F2
                    Call CmdFkey_ClickControl(CmdFkey2, e)

                Case Keys.F3
                    Call CmdFkey_ClickControl(CmdFkey3, e)

                Case Keys.F4
                    Call CmdFkey_ClickControl(CmdFkey4, e)

                Case Keys.F5
                    Call CmdFkey_ClickControl(CmdFkey5, e)
                Case Keys.F6
                    Call CmdFkey_ClickControl(CmdFkey6, e)
                Case Keys.F7
                    Call CmdFkey_ClickControl(CmdFkey7, e)

                Case Keys.F8
                    Call CmdFkey_ClickControl(CmdFkey8, e)


                Case Keys.F9
                    Call CmdFkey_ClickControl(CmdFkey9, e)

                Case Keys.F10
                    Call CmdFkey_ClickControl(CmdFkey10, e)


                    On Error Resume Next
                    If Type.GetType("Mono.Runtime") Is Nothing Then
                        SendKeys.Send("{ESC}")
                    End If
                    On Error GoTo 0

                Case Keys.F11
                    Call CmdFkey_ClickControl(CmdFkey11, e)
                Case Keys.F12
                    Call CmdFkey_ClickControl(CmdFkey12, e)
            End Select
        End If
    End Sub
#End Region

End Class
