' Routes the form's function buttons and F-keys into one dispatcher that fills txtShadaiBango from
' txtKatashiki, opens a customer-vehicle picker, clears the form, runs the F10 save, or closes the
' form. KeyDown reuses the button handler by passing the button itself as sender, while
' ProcessCmdKey takes a bare F10 before KeyDown sees it. Closing is two-staged: Close raises
' FormClosing, which reads the shared flags ObjBlnCheck and PubIntControl1 to choose a full check
' and save, a txtShakenYukoKigenNew-only check and save, or none. Text compare mode makes the
' Name-based dispatch ignore case.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System
Imports System.Windows.Forms

Partial Friend Class frm_SubCar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that Handles clauses, such as those on CmdFkey_Click, can attach to
    ''' these controls.
    ''' </summary>
    Public WithEvents txtShakenYukoKigen As System.Windows.Forms.TextBox
    Public WithEvents CmbShonenGengo As System.Windows.Forms.ComboBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents lblShakenYukoKigen As System.Windows.Forms.Label
    Public WithEvents txtRuibetsuNo As System.Windows.Forms.TextBox
    Public WithEvents txtKatashikiNo As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents txtGendokiKatashiki As System.Windows.Forms.TextBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents txtDateToroku As System.Windows.Forms.TextBox
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents CmbShonenTuki As System.Windows.Forms.ComboBox
    Public WithEvents CmdFkey5 As System.Windows.Forms.Button
    Public WithEvents txtShakenYukoKigenNew As System.Windows.Forms.TextBox
    Public WithEvents lblShakenYukoKigenNew As System.Windows.Forms.Label
    Public WithEvents CmdFkey10 As System.Windows.Forms.Button
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents txtShataiKeijoCD As System.Windows.Forms.TextBox
    Public WithEvents CmdFkey7 As System.Windows.Forms.Button
    Public WithEvents lblCustomerCarId As System.Windows.Forms.Label
    Public WithEvents lblShataiKeijoV As System.Windows.Forms.Label
    Public WithEvents lblYouto As System.Windows.Forms.Label
    Public WithEvents lblJidoshaShubetsu As System.Windows.Forms.Label
    Public WithEvents lblJikaJigyoKbn As System.Windows.Forms.Label

    ''' <summary>
    ''' Serves both mouse clicks and F-key presses, since KeyDown calls it with a KeyEventArgs as e,
    ''' which is never read. The Visible and Enabled checks therefore also stop a hidden or disabled
    ''' button's action from running through its key.
    ''' </summary>
    Private Sub CmdFkey_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdGetShadaiHead.Click, CmdFkey5.Click, CmdFkey12.Click, CmdFkey7.Click, CmdFkey10.Click
        If Not DirectCast(sender, Button).Visible Then Exit Sub
        If Not DirectCast(sender, Button).Enabled Then Exit Sub

        Dim Index As System.String = DirectCast(sender, Button).Name

        Select Case Index
            Case CmdGetShadaiHead.Name
                If Not CmdGetShadaiHead.Enabled Then
                    Exit Sub
                End If
                Me.txtShadaiBango.Text = MjComTranslator.P_GetShadaiNoHeadFrmKatashiki(Me.txtKatashiki.Text)

            Case CmdFkey5.Name
                ' PubStrSelectIndex1 is emptied before the picker opens, so a value left from an
                ' earlier pick cannot pass for a new one; an empty value after both dialogs skips
                ' loading.
                PubStrSelectIndex1 = "" : PubStrArg0 = "1" : PubStrArg1 = ObjLngCustomerCd
                Call ComFrmMfCustomerCarLine.ShowDialog()
                Call ComFrmMsgDummy.ShowDialog()

                Me.Activate()
                If Not PubStrSelectIndex1 = "" Then
                    ' Controls are re-enabled only when P_GetCustomerCar reports success for the
                    ' chosen key.
                    If P_GetCustomerCar(PubStrSelectIndex1) Then
                        Call S_SetEnabledAfterSelectedCustomerCar()
                    End If
                End If

            Case CmdFkey7.Name
                ' Appending "" turns a Nothing Text into an empty string before Trim. The prompt
                ' appears only when name or type holds non-blank text, so an empty form is cleared
                ' without asking, and a No answer leaves every field untouched.
                If (Not Trim(txtCarShamei.Text & "") = "") Or (Not Trim(txtCarShashu.Text & "") = "") Then
                    If Not ComMjMsgBox.P_MsgYorN("対象車両情報をクリア（消去）します。" & vbCrLf & _
                                                 "宜しいですか？", 1, 1) Then
                        Exit Sub
                    End If
                End If
                Call S_FormClear() : S_SetEnabled(True)

            Case CmdFkey10.Name
                S_CmdF10KeyRun()

            Case CmdFkey12.Name
                ' Clearing ObjBlnCheck when PubIntControl1 is non-zero makes FormClosing skip all
                ' checks and saves, so F12 then discards input; with PubIntControl1 = 0 closing
                ' still validates and saves.
                If PubIntControl1 <> 0 Then
                    ObjBlnCheck = False
                End If

                Me.Close()
        End Select
    End Sub

    Private Sub frm_SubCar_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' With ObjBlnCheck False the close goes ahead without validation or saving.
        If ObjBlnCheck = False Then Exit Sub

        If PubIntControl1 = 0 Then   '' デフォルトコール
            If P_DataCheck() = False Then
                ' Cancelling keeps the dialog open so the input can be corrected. A failed
                ' check or a failed save prevents closing.
                e.Cancel = True
            Else
                If P_Update() = False Then
                    e.Cancel = True
                End If
            End If
        Else                                            ''その他
            If Not P_DataCheckShakenYukoKigenNew() Then
                e.Cancel = True
            Else
                ' The update's return value is ignored, so a failed save in this mode does not
                ' stop the form closing.
                Call P_UpdateShakenYukoKigenNew()
            End If
        End If
    End Sub

    Private Sub frm_SubCar_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Once disposed, this instance cannot be shown again.
        Me.Dispose()
    End Sub

    Private Sub frm_SubCar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = CShort(e.KeyCode)
        ' Modifier bits lie above the low 16 bits of KeyData, and integer division by &H10000
        ' extracts them. Shift+F5 is &H10074, giving 1; Ctrl+F5 is &H20074, giving 2. Any modifier
        ' makes Shift non-zero.
        Dim Shift As Short = e.KeyData \ &H10000
        Dim lngCtrl As Short
        ' lngCtrl is 1 only for Control alone. Ctrl+Shift leaves it 0 with Shift = 3, which falls
        ' into the second Select, where no key has an action.
        If e.Modifiers = System.Windows.Forms.Keys.Control Then lngCtrl = 1 Else lngCtrl = 0

        If lngCtrl = 0 Then
            If Shift = 0 Then
                Select Case KeyCode
                    Case System.Windows.Forms.Keys.F1
                    Case System.Windows.Forms.Keys.F2
                    Case System.Windows.Forms.Keys.F3
                        Call CmdFkey_Click(CmdGetShadaiHead, e)
                    Case System.Windows.Forms.Keys.F4
                    Case System.Windows.Forms.Keys.F5
                        If CmdFkey5.Enabled = False Then
                            Exit Sub
                        End If
                        Call CmdFkey_Click(CmdFkey5, e)
                    Case System.Windows.Forms.Keys.F6
                    Case System.Windows.Forms.Keys.F7
                        If CmdFkey7.Enabled = False Then
                            Exit Sub
                        End If
                        Call CmdFkey_Click(CmdFkey7, e)
                    Case System.Windows.Forms.Keys.F8
                    Case System.Windows.Forms.Keys.F9
                    Case System.Windows.Forms.Keys.F10
                        Call S_CmdF10KeyRun()
                    Case System.Windows.Forms.Keys.F11
                    Case System.Windows.Forms.Keys.F12
                        Call CmdFkey_Click(CmdFkey12, e)
                End Select
            Else
                Select Case KeyCode
                    Case System.Windows.Forms.Keys.F1

                    Case System.Windows.Forms.Keys.F2

                    Case System.Windows.Forms.Keys.F3

                    Case System.Windows.Forms.Keys.F4

                    Case System.Windows.Forms.Keys.F5

                    Case System.Windows.Forms.Keys.F6

                End Select
            End If
        Else
            Select Case KeyCode
                Case System.Windows.Forms.Keys.F11

                Case System.Windows.Forms.Keys.F12

                Case System.Windows.Forms.Keys.F1

                Case System.Windows.Forms.Keys.F2

                Case System.Windows.Forms.Keys.F3

                Case System.Windows.Forms.Keys.F4

                Case System.Windows.Forms.Keys.F5
                    ' Ctrl+F5 is the only Control combination that does anything.
                    Call S_SetFromNrkHojoPre()
                Case System.Windows.Forms.Keys.F6

                Case System.Windows.Forms.Keys.F7

                Case System.Windows.Forms.Keys.F8

                Case System.Windows.Forms.Keys.F9

                Case System.Windows.Forms.Keys.F10

            End Select
        End If
    End Sub

    Private Sub S_CmdF10KeyRun()
        ' Failed validation returns without closing, so the user stays on the form to correct the
        ' input.
        If Not P_DataCheckShakenYukoKigenNew() Then Exit Sub

        ' PubBlnCtrl001 is set only when the update succeeds, but the form closes either way.
        ' Close then raises FormClosing, which, depending on ObjBlnCheck and PubIntControl1, may
        ' run its own check and save again and may cancel the close.
        If P_UpdateShakenYukoKigenNew() Then PubBlnCtrl001 = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' keyData includes modifier bits, so only an unmodified F10 matches, while Shift+F10 or
    ''' Ctrl+F10 fall to the base handling. Returning True marks the key handled, so it is not
    ''' raised as KeyDown. This path does not consult CmdFkey10's Visible or Enabled state.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Select Case keyData
            Case System.Windows.Forms.Keys.F10
                S_CmdF10KeyRun()
                Return True

            Case Else
                Return MyBase.ProcessCmdKey(msg, keyData)

        End Select
    End Function
End Class
