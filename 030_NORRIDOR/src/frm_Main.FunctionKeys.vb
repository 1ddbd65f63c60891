' Routes the twelve function-key buttons CmdFkey1 to CmdFkey12 to per-page command buttons on
' TabControl1, so one row of F-key buttons drives whichever menu page is showing. Three handlers
' share every Click. CmdFkey_Click forwards to the plain button for the selected page when Shift
' is up. CmdFkey_ClickShift forwards to that page's "S" button when Shift is down.
' CmdFkey_ClickControl switches pages for F1 to F5. The F10 keystroke is caught in ProcessCmdKey
' and sent through S_CmdF10KeyRun, which also serves the F10 button click, while
' TabControl1_Selecting keeps lblTitle in step with the page.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Runtime.InteropServices
Imports System
Imports System.Data.SqlClient
Imports System.Math


Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Unshifted dispatch for the F-key buttons. The clicked button is found by name, the selected
    ''' tab page by its name, and the pair picks one page button. That button is passed as the
    ''' sender to the shared Button_Click with the original event args. For example, clicking F3
    ''' while TabPage4 is shown calls Button_Click(Btn3_03, e). A tab name outside TabPage1 to
    ''' TabPage5, such as TabPage6, matches no branch, so the click does nothing here.
    ''' </summary>
    Private Sub CmdFkey_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdFkey1.Click, _
                                                                                            CmdFkey2.Click, _
                                                                                            CmdFkey3.Click, _
                                                                                            CmdFkey4.Click, _
                                                                                            CmdFkey5.Click, _
                                                                                            CmdFkey6.Click, _
                                                                                            CmdFkey7.Click, _
                                                                                            CmdFkey8.Click, _
                                                                                            CmdFkey9.Click, _
                                                                                            CmdFkey10.Click, _
                                                                                            CmdFkey11.Click, _
                                                                                            CmdFkey12.Click
        Dim btnName As String
        Dim Tabname As String
        ' DirectCast throws if a non-Button sender is ever routed here, because all twelve handled
        ' events come from Button controls.
        btnName = DirectCast(sender, Button).Name
        ' Control.ModifierKeys reads the live keyboard state at click time. When Shift is held,
        ' this handler steps aside and CmdFkey_ClickShift does the work, so only one of the two
        ' forwards a given click. Args of type KeyEventArgs skip this test.
        If Not TypeOf e Is KeyEventArgs AndAlso (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then Exit Sub
        If btnName = CmdFkey1.Name Then
            ' The page is read on every branch rather than once, so whatever page is selected at
            ' click time decides the target.
            Tabname = TabControl1.SelectedTab.Name
            If Tabname = "TabPage1" Then
                Call Button_Click(Btn1_01, e)

            ElseIf Tabname = "TabPage2" Then
                Call Button_Click(BtnN2_01, e)

            ElseIf Tabname = "TabPage3" Then
                Call Button_Click(Btn2_01, e)

            ElseIf Tabname = "TabPage4" Then
                Call Button_Click(Btn3_01, e)

            ElseIf Tabname = "TabPage5" Then
                Call Button_Click(Btn6_01, e)

            End If
        ElseIf btnName = CmdFkey2.Name Then
            Tabname = TabControl1.SelectedTab.Name
            If Tabname = "TabPage1" Then
                Call Button_Click(Btn1_02, e)

            ElseIf Tabname = "TabPage2" Then
                Call Button_Click(BtnN2_02, e)

            ElseIf Tabname = "TabPage3" Then
                Call Button_Click(Btn2_02, e)

            ElseIf Tabname = "TabPage4" Then
                Call Button_Click(Btn3_02, e)

            ElseIf Tabname = "TabPage5" Then
                Call Button_Click(Btn6_02, e)

            End If

        ElseIf btnName = CmdFkey3.Name Then
            Tabname = TabControl1.SelectedTab.Name
            If Tabname = "TabPage1" Then
                Call Button_Click(Btn1_03, e)

            ElseIf Tabname = "TabPage2" Then
                Call Button_Click(BtnN2_03, e)

            ElseIf Tabname = "TabPage3" Then
                Call Button_Click(Btn2_03, e)

            ElseIf Tabname = "TabPage4" Then
                Call Button_Click(Btn3_03, e)

            ElseIf Tabname = "TabPage5" Then
                Call Button_Click(Btn6_03, e)

            End If
        ElseIf btnName = CmdFkey4.Name Then
            Tabname = TabControl1.SelectedTab.Name
            If Tabname = "TabPage1" Then
                Call Button_Click(Btn1_04, e)

            ElseIf Tabname = "TabPage2" Then
                Call Button_Click(BtnN2_04, e)

            ElseIf Tabname = "TabPage3" Then
                Call Button_Click(Btn2_04, e)

            ElseIf Tabname = "TabPage4" Then
                Call Button_Click(Btn3_04, e)

            ElseIf Tabname = "TabPage5" Then
                Call Button_Click(Btn6_04, e)

            End If
        ElseIf btnName = CmdFkey5.Name Then
            Tabname = TabControl1.SelectedTab.Name
            If Tabname = "TabPage1" Then
                Call Button_Click(Btn1_05, e)

            ElseIf Tabname = "TabPage2" Then
                Call Button_Click(BtnN2_05, e)

            ElseIf Tabname = "TabPage3" Then
                Call Button_Click(Btn2_05, e)

            ElseIf Tabname = "TabPage4" Then
                Call Button_Click(Btn3_05, e)

            ElseIf Tabname = "TabPage5" Then
                Call Button_Click(Btn6_05, e)

            End If
        ElseIf btnName = CmdFkey6.Name Then
            Tabname = TabControl1.SelectedTab.Name
            If Tabname = "TabPage1" Then
                Call Button_Click(Btn1_06, e)

            ElseIf Tabname = "TabPage2" Then
                Call Button_Click(BtnN2_06, e)

            ElseIf Tabname = "TabPage3" Then
                Call Button_Click(Btn2_06, e)

            ElseIf Tabname = "TabPage4" Then
                Call Button_Click(Btn3_06, e)

            ElseIf Tabname = "TabPage5" Then
                Call Button_Click(Btn6_06, e)

            End If
        ElseIf btnName = CmdFkey7.Name Then
            Tabname = TabControl1.SelectedTab.Name
            If Tabname = "TabPage1" Then
                Call Button_Click(Btn1_07, e)

            ElseIf Tabname = "TabPage2" Then
                Call Button_Click(BtnN2_07, e)

            ElseIf Tabname = "TabPage3" Then
                Call Button_Click(Btn2_07, e)

            ElseIf Tabname = "TabPage4" Then
                Call Button_Click(Btn3_07, e)

            ElseIf Tabname = "TabPage5" Then
                Call Button_Click(Btn6_07, e)

            End If
        ElseIf btnName = CmdFkey8.Name Then
            Tabname = TabControl1.SelectedTab.Name
            If Tabname = "TabPage1" Then
                Call Button_Click(Btn1_08, e)

            ElseIf Tabname = "TabPage2" Then
                Call Button_Click(BtnN2_08, e)

            ElseIf Tabname = "TabPage3" Then
                Call Button_Click(Btn2_08, e)

            ElseIf Tabname = "TabPage4" Then
                Call Button_Click(Btn3_08, e)

            ElseIf Tabname = "TabPage5" Then
                Call Button_Click(Btn6_08, e)

            End If
        ElseIf btnName = CmdFkey9.Name Then
            Tabname = TabControl1.SelectedTab.Name
            If Tabname = "TabPage1" Then
                Call Button_Click(Btn1_09, e)

            ElseIf Tabname = "TabPage2" Then
                Call Button_Click(BtnN2_09, e)

            ElseIf Tabname = "TabPage3" Then
                Call Button_Click(Btn2_09, e)

            ElseIf Tabname = "TabPage4" Then
                Call Button_Click(Btn3_09, e)

            ElseIf Tabname = "TabPage5" Then
                Call Button_Click(Btn6_09, e)

            End If
        ElseIf btnName = CmdFkey10.Name Then
            ' F10 does not forward e directly. It goes through S_CmdF10KeyRun, the same routine
            ' the F10 keystroke uses, which checks CmdFkey10.Enabled and passes Nothing as the
            ' event args.
            Call S_CmdF10KeyRun()

        ElseIf btnName = CmdFkey11.Name Then
            Tabname = TabControl1.SelectedTab.Name
            If Tabname = "TabPage1" Then
                Call Button_Click(Btn1_11, e)

            ElseIf Tabname = "TabPage2" Then
                Call Button_Click(BtnN2_11, e)

            ElseIf Tabname = "TabPage3" Then
                Call Button_Click(Btn2_11, e)

            ElseIf Tabname = "TabPage4" Then
                Call Button_Click(Btn3_11, e)

            ElseIf Tabname = "TabPage5" Then
                Call Button_Click(Btn6_11, e)

            End If
        ElseIf btnName = CmdFkey12.Name Then
            ' F12 ignores the selected page and always forwards Btn1_12, even when TabPage2 to
            ' TabPage5 is showing.
            Call Button_Click(Btn1_12, e)

        End If
    End Sub

    ''' <summary>
    ''' Page switching for the F-key buttons. F1 to F5 select tab indexes 0 to 4, so F2 shows the
    ''' second page. No modifier is checked, so this runs on every F1 to F5 click alongside the
    ''' other two handlers, with or without Shift. F6 to F12 fall through every branch and leave the
    ''' page unchanged.
    ''' </summary>
    Private Sub CmdFkey_ClickControl(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdFkey1.Click, _
                                                                                            CmdFkey2.Click, _
                                                                                            CmdFkey3.Click, _
                                                                                            CmdFkey4.Click, _
                                                                                            CmdFkey5.Click, _
                                                                                            CmdFkey6.Click, _
                                                                                            CmdFkey7.Click, _
                                                                                            CmdFkey8.Click, _
                                                                                            CmdFkey9.Click, _
                                                                                            CmdFkey10.Click, _
                                                                                            CmdFkey11.Click, _
                                                                                            CmdFkey12.Click
        Dim btnName As String
        btnName = DirectCast(sender, Button).Name

        If btnName = CmdFkey1.Name Then
            ' Assigning SelectedIndex goes through the TabControl's own selection handling, so the
            ' title update in TabControl1_Selecting is driven from there and not from this
            ' handler.
            TabControl1.SelectedIndex = 0

        ElseIf btnName = CmdFkey2.Name Then
            TabControl1.SelectedIndex = 1

        ElseIf btnName = CmdFkey3.Name Then
            TabControl1.SelectedIndex = 2

        ElseIf btnName = CmdFkey4.Name Then
            TabControl1.SelectedIndex = 3

        ElseIf btnName = CmdFkey5.Name Then
            TabControl1.SelectedIndex = 4

        End If

    End Sub

    ''' <summary>
    ''' Shifted dispatch, the mirror of CmdFkey_Click. Each F-key and selected page pick the button
    ''' of the same name with an "S" suffix. For example, Shift plus a click on F3 while TabPage4 is
    ''' shown calls Button_Click(Btn3_03S, e). Unlike the unshifted path, F10 is dispatched per page
    ''' here and does not go through S_CmdF10KeyRun. F12 has no branch, so a shifted F12 click does
    ''' nothing.
    ''' </summary>
    Private Sub CmdFkey_ClickShift(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdFkey1.Click, _
                                                                                            CmdFkey2.Click, _
                                                                                            CmdFkey3.Click, _
                                                                                            CmdFkey4.Click, _
                                                                                            CmdFkey5.Click, _
                                                                                            CmdFkey6.Click, _
                                                                                            CmdFkey7.Click, _
                                                                                            CmdFkey8.Click, _
                                                                                            CmdFkey9.Click, _
                                                                                            CmdFkey10.Click, _
                                                                                            CmdFkey11.Click, _
                                                                                            CmdFkey12.Click

        Dim btnName As String
        Dim Tabname As String
        btnName = DirectCast(sender, Button).Name
        ' This test is the inverse of the one in CmdFkey_Click: with Shift up it returns at once.
        ' For args that are not KeyEventArgs, each click therefore reaches exactly one of the two
        ' dispatchers.
        If Not TypeOf e Is KeyEventArgs AndAlso (Control.ModifierKeys And Keys.Shift) <> Keys.Shift Then Exit Sub
        If btnName = CmdFkey1.Name Then
            Tabname = TabControl1.SelectedTab.Name
            If Tabname = "TabPage1" Then
                Call Button_Click(Btn1_01S, e)

            ElseIf Tabname = "TabPage2" Then
                Call Button_Click(BtnN2_01S, e)

            ElseIf Tabname = "TabPage3" Then
                Call Button_Click(Btn2_01S, e)

            ElseIf Tabname = "TabPage4" Then
                Call Button_Click(Btn3_01S, e)

            ElseIf Tabname = "TabPage5" Then
                Call Button_Click(Btn6_01S, e)

            End If
        ElseIf btnName = CmdFkey2.Name Then
            Tabname = TabControl1.SelectedTab.Name
            If Tabname = "TabPage1" Then
                Call Button_Click(Btn1_02S, e)

            ElseIf Tabname = "TabPage2" Then
                Call Button_Click(BtnN2_02S, e)

            ElseIf Tabname = "TabPage3" Then
                Call Button_Click(Btn2_02S, e)

            ElseIf Tabname = "TabPage4" Then
                Call Button_Click(Btn3_02S, e)

            ElseIf Tabname = "TabPage5" Then
                Call Button_Click(Btn6_02S, e)

            End If

        ElseIf btnName = CmdFkey3.Name Then
            Tabname = TabControl1.SelectedTab.Name
            If Tabname = "TabPage1" Then
                Call Button_Click(Btn1_03S, e)

            ElseIf Tabname = "TabPage2" Then
                Call Button_Click(BtnN2_03S, e)

            ElseIf Tabname = "TabPage3" Then
                Call Button_Click(Btn2_03S, e)

            ElseIf Tabname = "TabPage4" Then
                Call Button_Click(Btn3_03S, e)

            ElseIf Tabname = "TabPage5" Then
                Call Button_Click(Btn6_03S, e)

            End If
        ElseIf btnName = CmdFkey4.Name Then
            Tabname = TabControl1.SelectedTab.Name
            If Tabname = "TabPage1" Then
                Call Button_Click(Btn1_04S, e)

            ElseIf Tabname = "TabPage2" Then
                Call Button_Click(BtnN2_04S, e)

            ElseIf Tabname = "TabPage3" Then
                Call Button_Click(Btn2_04S, e)

            ElseIf Tabname = "TabPage4" Then
                Call Button_Click(Btn3_04S, e)

            ElseIf Tabname = "TabPage5" Then
                Call Button_Click(Btn6_04S, e)

            End If
        ElseIf btnName = CmdFkey5.Name Then
            Tabname = TabControl1.SelectedTab.Name
            If Tabname = "TabPage1" Then
                Call Button_Click(Btn1_05S, e)

            ElseIf Tabname = "TabPage2" Then
                Call Button_Click(BtnN2_05S, e)

            ElseIf Tabname = "TabPage3" Then
                Call Button_Click(Btn2_05S, e)

            ElseIf Tabname = "TabPage4" Then
                Call Button_Click(Btn3_05S, e)

            ElseIf Tabname = "TabPage5" Then
                Call Button_Click(Btn6_05S, e)

            End If
        ElseIf btnName = CmdFkey6.Name Then
            Tabname = TabControl1.SelectedTab.Name
            If Tabname = "TabPage1" Then
                Call Button_Click(Btn1_06S, e)

            ElseIf Tabname = "TabPage2" Then
                Call Button_Click(BtnN2_06S, e)

            ElseIf Tabname = "TabPage3" Then
                Call Button_Click(Btn2_06S, e)

            ElseIf Tabname = "TabPage4" Then
                Call Button_Click(Btn3_06S, e)

            ElseIf Tabname = "TabPage5" Then
                Call Button_Click(Btn6_06S, e)

            End If
        ElseIf btnName = CmdFkey7.Name Then
            Tabname = TabControl1.SelectedTab.Name
            If Tabname = "TabPage1" Then
                Call Button_Click(Btn1_07S, e)

            ElseIf Tabname = "TabPage2" Then
                Call Button_Click(BtnN2_07S, e)

            ElseIf Tabname = "TabPage3" Then
                Call Button_Click(Btn2_07S, e)

            ElseIf Tabname = "TabPage4" Then
                Call Button_Click(Btn3_07S, e)

            ElseIf Tabname = "TabPage5" Then
                Call Button_Click(Btn6_07S, e)

            End If
        ElseIf btnName = CmdFkey8.Name Then
            Tabname = TabControl1.SelectedTab.Name
            If Tabname = "TabPage1" Then
                Call Button_Click(Btn1_08S, e)

            ElseIf Tabname = "TabPage2" Then
                Call Button_Click(BtnN2_08S, e)

            ElseIf Tabname = "TabPage3" Then
                Call Button_Click(Btn2_08S, e)

            ElseIf Tabname = "TabPage4" Then
                Call Button_Click(Btn3_08S, e)

            ElseIf Tabname = "TabPage5" Then
                Call Button_Click(Btn6_08S, e)

            End If
        ElseIf btnName = CmdFkey9.Name Then
            Tabname = TabControl1.SelectedTab.Name
            If Tabname = "TabPage1" Then
                Call Button_Click(Btn1_09S, e)

            ElseIf Tabname = "TabPage2" Then
                Call Button_Click(BtnN2_09S, e)

            ElseIf Tabname = "TabPage3" Then
                Call Button_Click(Btn2_09S, e)

            ElseIf Tabname = "TabPage4" Then
                Call Button_Click(Btn3_09S, e)

            ElseIf Tabname = "TabPage5" Then
                Call Button_Click(Btn6_09S, e)

            End If
        ElseIf btnName = CmdFkey10.Name Then
            ' Shift+F10 can reach this branch only by a button click. ProcessCmdKey matches only
            ' the bare F10 key, so the keystroke with Shift passes on to the base handling
            ' instead.
            Tabname = TabControl1.SelectedTab.Name
            If Tabname = "TabPage1" Then
                Call Button_Click(Btn1_10S, e)

            ElseIf Tabname = "TabPage2" Then
                Call Button_Click(BtnN2_10S, e)

            ElseIf Tabname = "TabPage3" Then
                Call Button_Click(Btn2_10S, e)

            ElseIf Tabname = "TabPage4" Then
                Call Button_Click(Btn3_10S, e)

            ElseIf Tabname = "TabPage5" Then
                Call Button_Click(Btn6_10S, e)

            End If
        ElseIf btnName = CmdFkey11.Name Then
            Tabname = TabControl1.SelectedTab.Name
            If Tabname = "TabPage1" Then
                Call Button_Click(Btn1_11S, e)

            ElseIf Tabname = "TabPage2" Then
                Call Button_Click(BtnN2_11S, e)

            ElseIf Tabname = "TabPage3" Then
                Call Button_Click(Btn2_11S, e)

            ElseIf Tabname = "TabPage4" Then
                Call Button_Click(Btn3_11S, e)

            ElseIf Tabname = "TabPage5" Then
                Call Button_Click(Btn6_11S, e)

            End If

        End If
    End Sub

    ''' <summary>
    ''' Sets lblTitle to the Japanese menu title of the page, chosen by the page's name. The e
    ''' argument, including its Cancel flag, is left untouched, so page changes are never blocked
    ''' here. TabPage6 and any other name leave the previous title in place.
    ''' </summary>
    Private Sub TabControl1_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles TabControl1.Selecting
        Dim Tabname As String

        '選択したﾀﾌﾞの名称を取得
        Tabname = TabControl1.SelectedTab.Name

        If Tabname = "TabPage1" Then '販売入力･照会 メニュー
            lblTitle.Text = "販売入力･照会 メニュー"

        ElseIf Tabname = "TabPage2" Then '一括請求関係
            lblTitle.Text = "一括請求関係 メニュー"

        ElseIf Tabname = "TabPage3" Then '在庫関係
            lblTitle.Text = "在庫関係 メニュー"

        ElseIf Tabname = "TabPage4" Then '各種設定 メニュー 
            lblTitle.Text = "各種設定 メニュー"

        ElseIf Tabname = "TabPage5" Then 'ﾗｲｾﾝｽ･ﾊﾞｰｼﾞｮﾝｱｯﾌﾟ･DB設定 メニュー
            lblTitle.Text = "ﾗｲｾﾝｽ･ﾊﾞｰｼﾞｮﾝｱｯﾌﾟ･DB設定 メニュー"

        ElseIf Tabname = "TabPage6" Then


        End If
    End Sub

    ''' <summary>
    ''' Forwards F10 to the unsuffixed "_10" button of the selected page, for example Btn2_10 on
    ''' TabPage3. It is shared by the F10 button click and the F10 keystroke in ProcessCmdKey, so
    ''' both behave the same. Button_Click receives Nothing for its event args on this path, so it
    ''' must not rely on them for F10.
    ''' </summary>
    Private Sub S_CmdF10KeyRun()
        Dim Tabname As String
        ' The keystroke path never goes through the button itself. Without this check, pressing
        ' F10 would still run the page command while CmdFkey10 is disabled.
        If CmdFkey10.Enabled = False Then Exit Sub
        Tabname = TabControl1.SelectedTab.Name
        If Tabname = "TabPage1" Then
            Call Button_Click(Btn1_10, Nothing)

        ElseIf Tabname = "TabPage2" Then
            Call Button_Click(BtnN2_10, Nothing)

        ElseIf Tabname = "TabPage3" Then
            Call Button_Click(Btn2_10, Nothing)

        ElseIf Tabname = "TabPage4" Then
            Call Button_Click(Btn3_10, Nothing)

        ElseIf Tabname = "TabPage5" Then
            Call Button_Click(Btn6_10, Nothing)

        End If

    End Sub

    ''' <summary>キー制御設定（F10キーを特殊処理する）</summary>
    ''' <param name="msg"></param>
    ''' <param name="keyData"></param>
    ''' <returns>True:キー制御をしたらTrue、そうでなければFalse。</returns>
    ''' <remarks></remarks>
    Protected Overrides Function ProcessCmdKey _
                                    (ByRef msg As System.Windows.Forms.Message, _
                                     ByVal keyData As System.Windows.Forms.Keys) _
                        As Boolean
        ' Only the bare F10 key matches. keyData carries modifier flags, so Shift+F10 or Ctrl+F10
        ' compare unequal and go to the base handling.
        If keyData = System.Windows.Forms.Keys.F10 Then

            Call S_CmdF10KeyRun()
            ' Returning True marks the key as handled, so it is not passed on to the form's
            ' default key processing after the page command has run.
            Return True
        End If

        ' All other keys, including the other function keys, take the standard Form command-key
        ' processing unchanged.
        Return MyBase.ProcessCmdKey(msg, keyData)

    End Function


End Class
