' Routes the form's twelve function-key buttons to actions that depend on the currently selected
' tab. Three handlers share the Click events of CmdFkey1 through CmdFkey12: one for plain presses,
' one that acts when Control is held and one that acts when Shift is held. Each chooses its branch
' by the sender's Name. Plain and Shift presses become calls to Button_Click with a per-tab button
' picked from the selected tab's Name, so that button's own logic runs. Control presses switch the
' visible tab instead, which changes what later plain and Shift presses reach.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class faMainMenu
    Inherits System.Windows.Forms.Form
#Region "Function Key Click Event"
    ''' <summary>
    ''' Handles every function-key click without testing modifiers, so it also runs when Control or
    ''' Shift is held, together with the other two handlers on the same events. CmdFkey1 to CmdFkey9
    ''' and CmdFkey11 pick a button from the key and the selected tab's Name. CmdFkey10 and
    ''' CmdFkey12 ignore the tab. For example, CmdFkey4 with TabPage3 selected calls
    ''' Button_Click(Btn3_04, e).
    ''' </summary>
    Private Sub CmdFkey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdFkey12.Click, CmdFkey11.Click, CmdFkey10.Click, CmdFkey9.Click, CmdFkey8.Click, CmdFkey7.Click, CmdFkey6.Click, CmdFkey5.Click, CmdFkey4.Click, CmdFkey3.Click, CmdFkey2.Click, CmdFkey1.Click
        ' DirectCast throws InvalidCastException if sender is not a Button. Both sides of each
        ' comparison read the controls' current Name, so the match follows whatever names the
        ' designer assigned.
        Select Case DirectCast(sender, Button).Name
            Case CmdFkey1.Name
                ' SelectedTab must not be Nothing, because its Name is read directly. A tab whose
                ' Name is not TabPage1 to TabPage7 matches no Case, and the key does nothing.
                Select Case TabControl1.SelectedTab.Name
                    ' The chosen tab button is passed as sender and e is forwarded unchanged, so
                    ' Button_Click receives the same arguments a click on that button would give
                    ' it.
                    Case "TabPage1" : Button_Click(Me.Btn1_01, e)
                    Case "TabPage2" : Button_Click(Me.Btn2_01, e)
                    Case "TabPage3" : Button_Click(Me.Btn3_01, e)
                    Case "TabPage4" : Button_Click(Me.Btn4_01, e)
                    Case "TabPage5" : Button_Click(Me.Btn5_01, e)
                    Case "TabPage6" : Button_Click(Me.Btn6_01, e)
                    Case "TabPage7" : Button_Click(Me.Btn7_01, e)
                End Select
            Case CmdFkey2.Name
                Select Case TabControl1.SelectedTab.Name
                    Case "TabPage1" : Button_Click(Me.Btn1_02, e)
                    Case "TabPage2" : Button_Click(Me.Btn2_02, e)
                    Case "TabPage3" : Button_Click(Me.Btn3_02, e)
                    Case "TabPage4" : Button_Click(Me.Btn4_02, e)
                    Case "TabPage5" : Button_Click(Me.Btn5_02, e)
                    Case "TabPage6" : Button_Click(Me.Btn6_02, e)
                    Case "TabPage7" : Button_Click(Me.Btn7_02, e)
                End Select
            Case CmdFkey3.Name
                Select Case TabControl1.SelectedTab.Name
                    ' On TabPage1, plain CmdFkey3 goes to Btn1_02S rather than Btn1_03. Btn1_03 is
                    ' reached through the Shift handler's CmdFkey3 branch instead.
                    Case "TabPage1" : Button_Click(Me.Btn1_02S, e)
                    Case "TabPage2" : Button_Click(Me.Btn2_03, e)
                    Case "TabPage3" : Button_Click(Me.Btn3_03, e)
                    Case "TabPage4" : Button_Click(Me.Btn4_03, e)
                    Case "TabPage5" : Button_Click(Me.Btn5_03, e)
                    Case "TabPage6" : Button_Click(Me.Btn6_03, e)
                    Case "TabPage7" : Button_Click(Me.Btn7_03, e)
                End Select
            Case CmdFkey4.Name
                Select Case TabControl1.SelectedTab.Name
                    Case "TabPage1" : Button_Click(Me.Btn1_04, e)
                    Case "TabPage2" : Button_Click(Me.Btn2_04, e)
                    Case "TabPage3" : Button_Click(Me.Btn3_04, e)
                    Case "TabPage4" : Button_Click(Me.Btn4_04, e)
                    Case "TabPage5" : Button_Click(Me.Btn5_04, e)
                    Case "TabPage6" : Button_Click(Me.Btn6_04, e)
                    Case "TabPage7" : Button_Click(Me.Btn7_04, e)
                End Select
            Case CmdFkey5.Name
                Select Case TabControl1.SelectedTab.Name
                    Case "TabPage1" : Button_Click(Me.Btn1_05, e)
                    Case "TabPage2" : Button_Click(Me.Btn2_05, e)
                    Case "TabPage3" : Button_Click(Me.Btn3_05, e)
                    Case "TabPage4" : Button_Click(Me.Btn4_05, e)
                    Case "TabPage5" : Button_Click(Me.Btn5_05, e)
                    Case "TabPage6" : Button_Click(Me.Btn6_05, e)
                    Case "TabPage7" : Button_Click(Me.Btn7_05, e)
                End Select
            Case CmdFkey6.Name
                Select Case TabControl1.SelectedTab.Name
                    Case "TabPage1" : Button_Click(Me.Btn1_06, e)
                    Case "TabPage2" : Button_Click(Me.Btn2_06, e)
                    Case "TabPage3" : Button_Click(Me.Btn3_06, e)
                    Case "TabPage4" : Button_Click(Me.Btn4_06, e)
                    Case "TabPage5" : Button_Click(Me.Btn5_06, e)
                    Case "TabPage6" : Button_Click(Me.Btn6_06, e)
                    Case "TabPage7" : Button_Click(Me.Btn7_06, e)
                End Select
            Case CmdFkey7.Name
                Select Case TabControl1.SelectedTab.Name
                    Case "TabPage1" : Button_Click(Me.Btn1_07, e)
                    Case "TabPage2" : Button_Click(Me.Btn2_07, e)
                    Case "TabPage3" : Button_Click(Me.Btn3_07, e)
                    Case "TabPage4" : Button_Click(Me.Btn4_07, e)
                    Case "TabPage5" : Button_Click(Me.Btn5_07, e)
                    Case "TabPage6" : Button_Click(Me.Btn6_07, e)
                    Case "TabPage7" : Button_Click(Me.Btn7_07, e)
                End Select
            Case CmdFkey8.Name
                Select Case TabControl1.SelectedTab.Name
                    Case "TabPage1" : Button_Click(Me.Btn1_08, e)
                    Case "TabPage2" : Button_Click(Me.Btn2_08, e)
                    Case "TabPage3" : Button_Click(Me.Btn3_08, e)
                    Case "TabPage4" : Button_Click(Me.Btn4_08, e)
                    Case "TabPage5" : Button_Click(Me.Btn5_08, e)
                    Case "TabPage6" : Button_Click(Me.Btn6_08, e)
                    Case "TabPage7" : Button_Click(Me.Btn7_08, e)
                End Select
            Case CmdFkey9.Name
                Select Case TabControl1.SelectedTab.Name
                    Case "TabPage1" : Button_Click(Me.Btn1_09, e)
                    Case "TabPage2" : Button_Click(Me.Btn2_09, e)
                    Case "TabPage3" : Button_Click(Me.Btn3_09, e)
                    Case "TabPage4" : Button_Click(Me.Btn4_09, e)
                    Case "TabPage5" : Button_Click(Me.Btn5_09, e)
                    Case "TabPage6" : Button_Click(Me.Btn6_09, e)
                    Case "TabPage7" : Button_Click(Me.Btn7_09, e)
                End Select
            Case CmdFkey10.Name
                ' CmdFkey10 runs S_CmdF10KeyRun whatever tab is selected, rather than a per-tab
                ' button.
                Call S_CmdF10KeyRun()
            Case CmdFkey11.Name
                Select Case TabControl1.SelectedTab.Name
                    Case "TabPage1" : Button_Click(Me.Btn1_11, e)
                    Case "TabPage2" : Button_Click(Me.Btn2_11, e)
                    Case "TabPage3" : Button_Click(Me.Btn3_11, e)
                    Case "TabPage4" : Button_Click(Me.Btn4_11, e)
                    Case "TabPage5" : Button_Click(Me.Btn5_11, e)
                    Case "TabPage6" : Button_Click(Me.Btn6_11, e)
                    Case "TabPage7" : Button_Click(Me.Btn7_11, e)
                End Select
            Case CmdFkey12.Name
                ' CmdFkey12 always goes to Btn1_12, on every tab.
                Button_Click(Me.Btn1_12, e)
        End Select
    End Sub

    ''' <summary>
    ''' Switches tabs when Control is held. CmdFkey1 through CmdFkey7 select TabControl1 indexes 0
    ''' to 6, and CmdFkey8 to CmdFkey12 have no Case here, so they change nothing.
    ''' </summary>
    Private Sub CmdFkey_ClickControl(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdFkey12.Click, CmdFkey11.Click, CmdFkey10.Click, CmdFkey9.Click, CmdFkey8.Click, CmdFkey7.Click, CmdFkey6.Click, CmdFkey5.Click, CmdFkey4.Click, CmdFkey3.Click, CmdFkey2.Click, CmdFkey1.Click
        ' The method continues when e is a KeyEventArgs or when Control is among the modifier keys
        ' at the moment the event is handled. Example: a mouse click with no modifier passes plain
        ' EventArgs with Control unset, so the method exits. A Control+click passes the test. A
        ' caller that supplies KeyEventArgs skips the Control test entirely.
        If Not TypeOf e Is KeyEventArgs AndAlso (ModifierKeys And Keys.Control) <> Keys.Control Then Exit Sub
        Select Case DirectCast(sender, System.Windows.Forms.Button).Name
            ' Setting SelectedIndex changes SelectedTab, which the plain and Shift handlers read,
            ' so later presses reach the newly selected tab's buttons.
            Case CmdFkey1.Name : TabControl1.SelectedIndex = 0
            Case CmdFkey2.Name : TabControl1.SelectedIndex = 1
            Case CmdFkey3.Name : TabControl1.SelectedIndex = 2
            Case CmdFkey4.Name : TabControl1.SelectedIndex = 3
            Case CmdFkey5.Name : TabControl1.SelectedIndex = 4
            Case CmdFkey6.Name : TabControl1.SelectedIndex = 5
            Case CmdFkey7.Name : TabControl1.SelectedIndex = 6
        End Select
    End Sub

    ''' <summary>
    ''' Handles the Shift variants: most keys map to the selected tab's button with the S suffix.
    ''' CmdFkey12 has no Case and does nothing here. CmdFkey10 reaches per-tab buttons here rather
    ''' than S_CmdF10KeyRun.
    ''' </summary>
    Private Sub CmdFkey_ClickShift(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdFkey12.Click, CmdFkey11.Click, CmdFkey10.Click, CmdFkey9.Click, CmdFkey8.Click, CmdFkey7.Click, CmdFkey6.Click, CmdFkey5.Click, CmdFkey4.Click, CmdFkey3.Click, CmdFkey2.Click, CmdFkey1.Click
        ' Uses the same gate as the Control handler but tests Keys.Shift: either a KeyEventArgs
        ' argument or a held Shift key lets the mapping run. The plain handler does not look at
        ' modifiers, so a Shift+click also reaches that handler's unshifted button.
        If Not TypeOf e Is KeyEventArgs AndAlso (ModifierKeys And Keys.Shift) <> Keys.Shift Then Exit Sub
        Select Case DirectCast(sender, System.Windows.Forms.Button).Name
            Case CmdFkey1.Name
                Select Case TabControl1.SelectedTab.Name
                    ' As in the plain handler, the button is chosen by the selected tab's Name. A
                    ' tab name outside TabPage1 to TabPage7 leaves the key without effect.
                    Case "TabPage1" : Button_Click(Me.Btn1_01S, e)
                    Case "TabPage2" : Button_Click(Me.Btn2_01S, e)
                    Case "TabPage3" : Button_Click(Me.Btn3_01S, e)
                    Case "TabPage4" : Button_Click(Me.Btn4_01S, e)
                    Case "TabPage5" : Button_Click(Me.Btn5_01S, e)
                    Case "TabPage6" : Button_Click(Me.Btn6_01S, e)
                    Case "TabPage7" : Button_Click(Me.Btn7_01S, e)
                End Select
            Case CmdFkey2.Name
                Select Case TabControl1.SelectedTab.Name
                    ' TabPage1 with CmdFkey2 matches this empty Case and calls nothing. Btn1_02S
                    ' is reached from the plain handler's CmdFkey3 branch instead.
                    Case "TabPage1"
                    Case "TabPage2" : Button_Click(Me.Btn2_02S, e)
                    Case "TabPage3" : Button_Click(Me.Btn3_02S, e)
                    Case "TabPage4" : Button_Click(Me.Btn4_02S, e)
                    Case "TabPage5" : Button_Click(Me.Btn5_02S, e)
                    Case "TabPage6" : Button_Click(Me.Btn6_02S, e)
                    Case "TabPage7" : Button_Click(Me.Btn7_02S, e)
                End Select
            Case CmdFkey3.Name
                Select Case TabControl1.SelectedTab.Name
                    ' TabPage1 uses Btn1_03 here, the name without the S suffix, while the plain
                    ' handler's CmdFkey3 on TabPage1 goes to Btn1_02S.
                    Case "TabPage1" : Button_Click(Me.Btn1_03, e)
                    Case "TabPage2" : Button_Click(Me.Btn2_03S, e)
                    Case "TabPage3" : Button_Click(Me.Btn3_03S, e)
                    Case "TabPage4" : Button_Click(Me.Btn4_03S, e)
                    Case "TabPage5" : Button_Click(Me.Btn5_03S, e)
                    Case "TabPage6" : Button_Click(Me.Btn6_03S, e)
                    Case "TabPage7" : Button_Click(Me.Btn7_03S, e)
                End Select
            Case CmdFkey4.Name
                Select Case TabControl1.SelectedTab.Name
                    Case "TabPage1" : Button_Click(Me.Btn1_04S, e)
                    Case "TabPage2" : Button_Click(Me.Btn2_04S, e)
                    Case "TabPage3" : Button_Click(Me.Btn3_04S, e)
                    Case "TabPage4" : Button_Click(Me.Btn4_04S, e)
                    Case "TabPage5" : Button_Click(Me.Btn5_04S, e)
                    Case "TabPage6" : Button_Click(Me.Btn6_04S, e)
                    Case "TabPage7" : Button_Click(Me.Btn7_04S, e)
                End Select
            Case CmdFkey5.Name
                Select Case TabControl1.SelectedTab.Name
                    Case "TabPage1" : Button_Click(Me.Btn1_05S, e)
                    Case "TabPage2" : Button_Click(Me.Btn2_05S, e)
                    Case "TabPage3" : Button_Click(Me.Btn3_05S, e)
                    Case "TabPage4" : Button_Click(Me.Btn4_05S, e)
                    Case "TabPage5" : Button_Click(Me.Btn5_05S, e)
                    Case "TabPage6" : Button_Click(Me.Btn6_05S, e)
                    Case "TabPage7" : Button_Click(Me.Btn7_05S, e)
                End Select
            Case CmdFkey6.Name
                Select Case TabControl1.SelectedTab.Name
                    Case "TabPage1" : Button_Click(Me.Btn1_06S, e)
                    Case "TabPage2" : Button_Click(Me.Btn2_06S, e)
                    Case "TabPage3" : Button_Click(Me.Btn3_06S, e)
                    Case "TabPage4" : Button_Click(Me.Btn4_06S, e)
                    Case "TabPage5" : Button_Click(Me.Btn5_06S, e)
                    Case "TabPage6" : Button_Click(Me.Btn6_06S, e)
                    Case "TabPage7" : Button_Click(Me.Btn7_06S, e)
                End Select
            Case CmdFkey7.Name
                Select Case TabControl1.SelectedTab.Name
                    Case "TabPage1" : Button_Click(Me.Btn1_07S, e)
                    Case "TabPage2" : Button_Click(Me.Btn2_07S, e)
                    Case "TabPage3" : Button_Click(Me.Btn3_07S, e)
                    Case "TabPage4" : Button_Click(Me.Btn4_07S, e)
                    Case "TabPage5" : Button_Click(Me.Btn5_07S, e)
                    Case "TabPage6" : Button_Click(Me.Btn6_07S, e)
                    Case "TabPage7" : Button_Click(Me.Btn7_07S, e)
                End Select
            Case CmdFkey8.Name
                Select Case TabControl1.SelectedTab.Name
                    Case "TabPage1" : Button_Click(Me.Btn1_08S, e)
                    Case "TabPage2" : Button_Click(Me.Btn2_08S, e)
                    Case "TabPage3" : Button_Click(Me.Btn3_08S, e)
                    Case "TabPage4" : Button_Click(Me.Btn4_08S, e)
                    Case "TabPage5" : Button_Click(Me.Btn5_08S, e)
                    Case "TabPage6" : Button_Click(Me.Btn6_08S, e)
                    Case "TabPage7" : Button_Click(Me.Btn7_08S, e)
                End Select
            Case CmdFkey9.Name
                Select Case TabControl1.SelectedTab.Name
                    Case "TabPage1" : Button_Click(Me.Btn1_09S, e)
                    Case "TabPage2" : Button_Click(Me.Btn2_09S, e)
                    Case "TabPage3" : Button_Click(Me.Btn3_09S, e)
                    Case "TabPage4" : Button_Click(Me.Btn4_09S, e)
                    Case "TabPage5" : Button_Click(Me.Btn5_09S, e)
                    Case "TabPage6" : Button_Click(Me.Btn6_09S, e)
                    Case "TabPage7" : Button_Click(Me.Btn7_09S, e)
                End Select
            Case CmdFkey10.Name
                Select Case TabControl1.SelectedTab.Name
                    ' Shifted CmdFkey10 depends on the tab, unlike plain CmdFkey10, which always
                    ' calls S_CmdF10KeyRun.
                    Case "TabPage1" : Button_Click(Me.Btn1_10S, e)
                    Case "TabPage2" : Button_Click(Me.Btn2_10S, e)
                    Case "TabPage3" : Button_Click(Me.Btn3_10S, e)
                    Case "TabPage4" : Button_Click(Me.Btn4_10S, e)
                    Case "TabPage5" : Button_Click(Me.Btn5_10S, e)
                    Case "TabPage6" : Button_Click(Me.Btn6_10S, e)
                    Case "TabPage7" : Button_Click(Me.Btn7_10S, e)
                End Select
            Case CmdFkey11.Name
                Select Case TabControl1.SelectedTab.Name
                    ' Shifted CmdFkey11 is the last mapped key in this handler; shifted CmdFkey12
                    ' falls through the outer Select with no action.
                    Case "TabPage1" : Button_Click(Me.Btn1_11S, e)
                    Case "TabPage2" : Button_Click(Me.Btn2_11S, e)
                    Case "TabPage3" : Button_Click(Me.Btn3_11S, e)
                    Case "TabPage4" : Button_Click(Me.Btn4_11S, e)
                    Case "TabPage5" : Button_Click(Me.Btn5_11S, e)
                    Case "TabPage6" : Button_Click(Me.Btn6_11S, e)
                    Case "TabPage7" : Button_Click(Me.Btn7_11S, e)
                End Select
        End Select
    End Sub
#End Region
End Class
