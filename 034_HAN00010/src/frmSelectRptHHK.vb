''' <summary>
''' Shows a report-selection dialog whose captions, visible options and defaults all come from
''' shared fields in MjMyPrj and MjComPrinter, and writes the user's choice back into those same
''' fields. Load fills twelve buttons, four radio buttons and two check boxes from those fields and
''' hides any button or radio with a blank caption. It also presets the outputs to radio 0 and
''' button 12, so those are the values left behind if the form closes without a choice. Clicks and
''' plain F1–F12 presses all funnel into S_ResultProc, which records the button number, the checked
''' radio and the visible check boxes, then closes the form.
''' </summary>
Public Class frmSelectRptHHK
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds Btn01..Btn12 in order, so index i maps to function key F(i+1) and to result number
    ''' i+1.
    ''' </summary>
    Private ObjButton() As System.Windows.Forms.Button

    Private Sub frmSelectRptHHK_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The instance is disposed on close and cannot be shown again, so callers must read the
        ' result from the shared fields, not from this form's controls.
        Me.Dispose()
    End Sub

    Private Sub frmSelectRptHHK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim CtrlFlg As Short
        Dim KeyCode As Short = e.KeyCode
        ' Dividing KeyData by &H10000 drops the key-code bits and keeps the modifier flags (Shift
        ' &H10000, Control &H20000, Alt &H40000), so Shift is zero only when no modifier is held;
        ' for example, Shift+F3 gives 1 and is ignored.
        Dim Shift As Short = e.KeyData \ &H10000

        If (e.Modifiers = Keys.Control) Then
            CtrlFlg = 1
        Else
            CtrlFlg = 0
        End If

        If CtrlFlg = 0 Then
            If Shift = 0 Then
                Select Case KeyCode
                    Case System.Windows.Forms.Keys.F1
                        ' A key fires its button only if that button is enabled and visible, so
                        ' the key for a slot hidden by Load does nothing.
                        If (Btn01.Enabled And Btn01.Visible) Then
                            Call Btn_Click(Btn01, e)
                        End If
                    Case System.Windows.Forms.Keys.F2
                        If (Btn02.Enabled And Btn02.Visible) Then
                            Call Btn_Click(Btn02, e)
                        End If
                    Case System.Windows.Forms.Keys.F3
                        If (Btn03.Enabled And Btn03.Visible) Then
                            Call Btn_Click(Btn03, e)
                        End If
                    Case System.Windows.Forms.Keys.F4
                        If (Btn04.Enabled And Btn04.Visible) Then
                            Call Btn_Click(Btn04, e)
                        End If
                    Case System.Windows.Forms.Keys.F5
                        If (Btn05.Enabled And Btn05.Visible) Then
                            Call Btn_Click(Btn05, e)
                        End If
                    Case System.Windows.Forms.Keys.F6
                        If (Btn06.Enabled And Btn06.Visible) Then
                            Call Btn_Click(Btn06, e)
                        End If
                    Case System.Windows.Forms.Keys.F7
                        If (Btn07.Enabled And Btn07.Visible) Then
                            Call Btn_Click(Btn07, e)
                        End If
                    Case System.Windows.Forms.Keys.F8
                        If (Btn08.Enabled And Btn08.Visible) Then
                            Call Btn_Click(Btn08, e)
                        End If
                    Case System.Windows.Forms.Keys.F9
                        If (Btn09.Enabled And Btn09.Visible) Then
                            Call Btn_Click(Btn09, e)
                        End If
                    Case System.Windows.Forms.Keys.F10
                        ' A plain F10 press is also caught in ProcessCmdKey, which calls this same
                        ' routine.
                        Call S_CmdF10KeyRun()
                    Case System.Windows.Forms.Keys.F11
                        If (Btn11.Enabled And Btn11.Visible) Then
                            Call Btn_Click(Btn11, e)
                        End If
                    Case System.Windows.Forms.Keys.F12
                        If (Btn12.Enabled And Btn12.Visible) Then
                            Call Btn_Click(Btn12, e)
                        End If
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Treats F10 as choosing result 10 when Btn10 is usable; otherwise it sends an Esc keystroke
    ''' instead.
    ''' </summary>
    Private Sub S_CmdF10KeyRun()

        If (Btn10.Enabled And Btn10.Visible) Then
            Call S_ResultProc(Btn10)
        Else
            ' Any exception from SendKeys.Send is swallowed, and On Error GoTo 0 then restores
            ' normal error handling.
            On Error Resume Next
            System.Windows.Forms.SendKeys.Send("{ESC}")
            On Error GoTo 0
        End If

    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Matches only F10 with no modifiers; returning True marks the key as handled, and every
        ' other key goes to the base class.
        If keyData = System.Windows.Forms.Keys.F10 Then
            Call S_CmdF10KeyRun()
            Return True
        Else
            Return MyBase.ProcessCmdKey(msg, keyData)
        End If
    End Function

    Private Sub frmSelectRptHHK_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim LotIndex As Integer

        ' KeyPreview lets this form's KeyDown see the function keys before the focused control
        ' does.
        Me.KeyPreview = True
        Me.Text = ""
        Me.ControlBox = False

        ' Upper bound 11 gives twelve slots, indices 0 to 11.
        ReDim ObjButton(11)

        ObjButton(0) = Me.Btn01
        ObjButton(1) = Me.Btn02
        ObjButton(2) = Me.Btn03
        ObjButton(3) = Me.Btn04
        ObjButton(4) = Me.Btn05
        ObjButton(5) = Me.Btn06
        ObjButton(6) = Me.Btn07
        ObjButton(7) = Me.Btn08
        ObjButton(8) = Me.Btn09
        ObjButton(9) = Me.Btn10
        ObjButton(10) = Me.Btn11
        ObjButton(11) = Me.Btn12

        'TabIndex
        LotIndex = 0
        ' The resulting tab order is group box 0, radios 1–4, buttons 5–16, and check boxes 17 and
        ' 18.
        Me.GroupBox1.TabIndex = LotIndex
        LotIndex = LotIndex + 1
        Me.RadioButton1.TabIndex = LotIndex
        LotIndex = LotIndex + 1
        Me.RadioButton2.TabIndex = LotIndex
        LotIndex = LotIndex + 1
        Me.RadioButton3.TabIndex = LotIndex
        LotIndex = LotIndex + 1
        Me.RadioButton4.TabIndex = LotIndex

        For I As Integer = 0 To UBound(ObjButton) Step 1
            LotIndex = LotIndex + 1
            ObjButton(I).TabIndex = LotIndex
        Next I

        LotIndex = LotIndex + 1
        Me.CheckBox1.TabIndex = LotIndex
        LotIndex = LotIndex + 1
        Me.CheckBox2.TabIndex = LotIndex

        lblTitle.Text = MjMyPrj.PubStrFrmSelectRptHHKTitle

        ' An empty group text hides the whole group, but a radio is still checked below, so
        ' S_ResultProc reports 1 (or the configured default) even though the user saw no choice.
        If MjMyPrj.PubStrFrmSelectRptHHKGrpBoxText = "" Then
            GroupBox1.Visible = False
        Else
            GroupBox1.Text = MjMyPrj.PubStrFrmSelectRptHHKGrpBoxText
            RadioButton1.Text = MjMyPrj.PubStrFrmSelectRptHHKGrpRbtnText1
            RadioButton2.Text = MjMyPrj.PubStrFrmSelectRptHHKGrpRbtnText2
            RadioButton3.Text = MjMyPrj.PubStrFrmSelectRptHHKGrpRbtnText3
            RadioButton4.Text = MjMyPrj.PubStrFrmSelectRptHHKGrpRbtnText4

            ' Appending "" turns a Nothing caption into an empty string before Trim, so null and
            ' whitespace-only captions both hide the radio.
            If Trim(RadioButton1.Text & "") = "" Then
                RadioButton1.Visible = False
            End If
            If Trim(RadioButton2.Text & "") = "" Then
                RadioButton2.Visible = False
            End If
            If Trim(RadioButton3.Text & "") = "" Then
                RadioButton3.Visible = False
            End If
            If Trim(RadioButton4.Text & "") = "" Then
                RadioButton4.Visible = False
            End If

        End If

        For LotIndex = 0 To UBound(ObjButton) Step 1

            ' The caption source is read by index 0 to 11, one entry per button.
            ObjButton(LotIndex).Text = MjMyPrj.PubStrFrmSelectRptHHKBtnText(LotIndex)

            If Trim(ObjButton(LotIndex).Text & "") = "" Then
                ObjButton(LotIndex).Visible = False
            Else
                ' For example, index 2 with text "Print" becomes "F3:Print", matching the F3 case
                ' in KeyDown.
                ObjButton(LotIndex).Text = "F" & (LotIndex + 1) & ":" & ObjButton(LotIndex).Text
            End If
        Next

        ' Any value other than 2, 3 or 4, including 0, checks RadioButton1.
        If MjMyPrj.PubIntFrmSelectRptHHKDefRadioBtn = 2 Then
            RadioButton2.Checked = True
        ElseIf MjMyPrj.PubIntFrmSelectRptHHKDefRadioBtn = 3 Then
            RadioButton3.Checked = True
        ElseIf MjMyPrj.PubIntFrmSelectRptHHKDefRadioBtn = 4 Then
            RadioButton4.Checked = True
        Else
            RadioButton1.Checked = True
        End If

        ' The default is 1-based: a value of 5 focuses ObjButton(4), which is Btn05. Values below
        ' 1 or above 12 are ignored, and a blank-caption slot is never focused because its text
        ' stayed blank.
        If MjMyPrj.PubIntFrmSelectRptHHKDefButtton >= 1 AndAlso UBound(ObjButton) >= (MjMyPrj.PubIntFrmSelectRptHHKDefButtton - 1) Then
            If Trim(ObjButton(MjMyPrj.PubIntFrmSelectRptHHKDefButtton - 1).Text & "") <> "" Then
                Me.ActiveControl = ObjButton(MjMyPrj.PubIntFrmSelectRptHHKDefButtton - 1)
            End If
        End If

        ' When hidden, the notes box is forced unchecked, and S_ResultProc then leaves the notes
        ' flag as it was.
        If MjComPrinter.PubBlnFrmSelectRptHHkChkOutPutNotes = False Then
            CheckBox1.Visible = False
            CheckBox1.Checked = False
        Else
            CheckBox1.Visible = True
            If MjComPrinter.PubBlnFrmSelectRptHHkBtnOutPutNotes = False Then
                CheckBox1.Checked = False
            Else
                CheckBox1.Checked = True
            End If
        End If

        ' Load does not change CheckBox2's visibility; it only mirrors the shared code flag.
        If MjComPrinter.PubBlnFrmSelectRptHHkBtnOutPutCode Then
            CheckBox2.Checked = True
        Else
            CheckBox2.Checked = False
        End If

        ' These output values survive only when the form closes without S_ResultProc running.
        MjMyPrj.PubIntFrmSelectRptHHKOutGrpRbtn = 0
        MjMyPrj.PubIntFrmSelectRptHHKOutBtn = 12

    End Sub

    ''' <summary>
    ''' All twelve buttons share this handler; sender is the clicked button.
    ''' </summary>
    Private Sub Btn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn01.Click, Btn02.Click, Btn03.Click, Btn04.Click, Btn05.Click, Btn06.Click, Btn07.Click, Btn08.Click, Btn09.Click, Btn10.Click, Btn11.Click, Btn12.Click
        Call S_ResultProc(CType(sender, System.Windows.Forms.Button))
    End Sub

    Private Sub S_ResultProc(ByVal InStrBtnName As System.Windows.Forms.Button)


        Dim LotIndex As Integer

        ' The clicked button is found by matching Name; Btn07 matches index 6 and so gives OutBtn
        ' = 7. If no name matches, OutBtn keeps the 12 set in Load.
        For LotIndex = 0 To UBound(ObjButton) Step 1

            If InStrBtnName.Name = ObjButton(LotIndex).Name Then
                MjMyPrj.PubIntFrmSelectRptHHKOutBtn = LotIndex + 1
            End If

        Next LotIndex

        ' Uses the same numbering as the default radio read in Load; 1 is reported whenever radios
        ' 2–4 are all unchecked.
        If RadioButton2.Checked Then
            MjMyPrj.PubIntFrmSelectRptHHKOutGrpRbtn = 2
        ElseIf RadioButton3.Checked Then
            MjMyPrj.PubIntFrmSelectRptHHKOutGrpRbtn = 3
        ElseIf RadioButton4.Checked Then
            MjMyPrj.PubIntFrmSelectRptHHKOutGrpRbtn = 4
        Else
            MjMyPrj.PubIntFrmSelectRptHHKOutGrpRbtn = 1
        End If

        ' Only a visible check box writes back its shared flag, so a hidden box keeps the caller's
        ' earlier value.
        If CheckBox1.Visible Then
            If CheckBox1.Checked Then
                MjComPrinter.PubBlnFrmSelectRptHHkBtnOutPutNotes = True
            Else
                MjComPrinter.PubBlnFrmSelectRptHHkBtnOutPutNotes = False
            End If
        End If

        If CheckBox2.Visible Then
            If CheckBox2.Checked Then
                MjComPrinter.PubBlnFrmSelectRptHHkBtnOutPutCode = True
            Else
                MjComPrinter.PubBlnFrmSelectRptHHkBtnOutPutCode = False
            End If
        End If

        ' Closing raises FormClosed, which disposes the form.
        Me.Close()

    End Sub
End Class
