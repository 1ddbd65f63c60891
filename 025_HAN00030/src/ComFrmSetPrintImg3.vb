' Defines part of a print settings form with its controls declared as event-bound fields and a
' keyboard handler that maps function keys to the same actions as its buttons. The closing handler
' first validates with P_DataCheck and only then saves with P_Update under the report key. A
' failed check keeps the form open. A failed save only shows a message, and the form still closes.
Option Strict On
Option Explicit On

Partial Class ComFrmSetPrintImg3
    Inherits System.Windows.Forms.Form

    Public WithEvents lblFontItalic3 As System.Windows.Forms.Label
    Public WithEvents lblBtn4_4 As System.Windows.Forms.Label
    Public WithEvents lblFontBold3 As System.Windows.Forms.Label
    Public WithEvents lblBtn4_3 As System.Windows.Forms.Label
    Public WithEvents lblFontSize3 As System.Windows.Forms.Label
    Public WithEvents lblFontName3 As System.Windows.Forms.Label
    Public WithEvents lblBtn4_1 As System.Windows.Forms.Label
    Public WithEvents lblBtn4_2 As System.Windows.Forms.Label
    Friend WithEvents Btn4 As System.Windows.Forms.Button
    Public WithEvents lblFontImage4 As System.Windows.Forms.Label
    Public WithEvents lblImage4Adrs As System.Windows.Forms.Label
    Public WithEvents lblFontImage3 As System.Windows.Forms.Label
    Public WithEvents lblImage3Daihyosha As System.Windows.Forms.Label
    Public WithEvents RbtnKbn9 As System.Windows.Forms.RadioButton
    Public WithEvents lblInfoCaution As System.Windows.Forms.Label
    Friend WithEvents Check1TopInfo As System.Windows.Forms.CheckBox
    Friend WithEvents Check2CustomerTel As System.Windows.Forms.CheckBox
    Friend WithEvents Check3DaihyoNm As System.Windows.Forms.CheckBox
    Public WithEvents RbtnKbn12 As System.Windows.Forms.RadioButton
    Public WithEvents RbtnKbn13 As System.Windows.Forms.RadioButton
    Public WithEvents RbtnKbn10 As System.Windows.Forms.RadioButton
    Public WithEvents RbtnKbn11 As System.Windows.Forms.RadioButton
    Public WithEvents RbtnKbn15 As System.Windows.Forms.RadioButton
    Public WithEvents RbtnKbn14 As System.Windows.Forms.RadioButton
    Public WithEvents RbtnKbn17 As System.Windows.Forms.RadioButton
    Public WithEvents RbtnKbn16 As System.Windows.Forms.RadioButton
    Friend WithEvents GrpStartPosition As System.Windows.Forms.GroupBox
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents txtStartPmm As System.Windows.Forms.TextBox
    Public WithEvents RbtnStartP2Btm As System.Windows.Forms.RadioButton
    Public WithEvents RbtnStartP1Top As System.Windows.Forms.RadioButton
    Friend WithEvents PicJishaNm As System.Windows.Forms.PictureBox
    Public WithEvents GrpJishaNmPic As System.Windows.Forms.GroupBox
    Public WithEvents BtnSelPic As System.Windows.Forms.Button
    Public WithEvents Rbtn0 As System.Windows.Forms.RadioButton
    Public WithEvents Rbtn1 As System.Windows.Forms.RadioButton
    Public WithEvents lblPicInfo As System.Windows.Forms.Label

    '---------------------------------------------------------------------------
    'メンバー変数宣言
    '---------------------------------------------------------------------------

    Dim ObjStrReportKey As String

    ''' <summary>
    ''' Also reached from F12 in the key handler. Close raises FormClosing, which is where the
    ''' closing handler's validation and saving take place.
    ''' </summary>
    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Private Sub ComFrmSetPrintImg3_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        Dim StrMsg As String

        ' Setting e.Cancel aborts the close, so invalid input leaves the form open and nothing is
        ' written.
        If Not P_DataCheck() Then
            e.Cancel = True
            Exit Sub
        End If

        ' Runs only after validation has passed. A False result shows a message but does not
        ' cancel, so the form still closes and the unsaved values are lost.
        If Not P_Update(ObjStrReportKey) Then
            StrMsg = "設定値の書き込みに失敗しました。"
            ComMjMsgBox.S_MsgBox(StrMsg, "S", 1)
        End If

    End Sub

    Private Sub ComFrmSetPrintImg3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Dim NpKeyCode As Short  '※キーイベントが参照で渡されるので、変数に置き換える
        Dim NpShiftCode As Short    '※キーイベントが参照で渡されるので、変数に置き換える
        Dim NcCtrl As Short     'CTRLキー押下確認用

        NpKeyCode = CShort(e.KeyCode)
        ' KeyData holds the modifier flags above its low 16 bits, and integer division by &H10000
        ' keeps only those flags. For example, Shift+F3 gives &H10072 \ &H10000 = 1, Ctrl gives 2,
        ' Alt gives 4, and no modifier gives 0.
        NpShiftCode = CShort(CInt(e.KeyData) \ &H10000)

        ' This is an equality test, not a bit test, so only Ctrl on its own sets NcCtrl.
        ' Ctrl+Shift fails it and goes into the Shift branch below, because NpShiftCode is then 3.
        If e.Modifiers = Keys.Control Then
            NcCtrl = 1
        Else
            NcCtrl = 0
        End If


        If NcCtrl = 0 Then

            If NpShiftCode = 0 Then

                ' Select Case does not fall through, so the empty cases F6 to F11 do nothing, and
                ' only F1 to F5 and F12 act. The KeyEventArgs is passed on as the EventArgs of the
                ' button handler.
                Select Case CInt(NpKeyCode)
                    Case Keys.F1
                        Button_Click(Btn1, e)
                    Case Keys.F2
                        Button_Click(Btn2, e)
                    Case Keys.F3
                        Button_Click(Btn3, e)
                    Case Keys.F4
                        Button_Click(Btn4, e)
                    Case Keys.F5
                        Button_Click(Btn5, e)
                    Case Keys.F6
                    Case Keys.F7
                    Case Keys.F8
                    Case Keys.F9
                    Case Keys.F10
                    Case Keys.F11
                    Case Keys.F12
                        CmdExit_Click(Me.CmdExit, e)
                End Select

            Else

                ' Every case here is empty, so Shift, Alt or any combination other than Ctrl alone
                ' does nothing with a function key.
                Select Case CInt(NpKeyCode)
                    Case Keys.F1
                    Case Keys.F2
                    Case Keys.F3
                    Case Keys.F4
                    Case Keys.F5
                    Case Keys.F6
                End Select

            End If

        Else

            ' Every case is empty, so Ctrl with any function key has no effect.
            Select Case CInt(NpKeyCode)
                Case Keys.F11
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
            End Select
        End If

    End Sub

End Class
