''' <summary>
''' A dialog for editing up to ten caption strings held in the shared table
''' ComMjVariable.PubStrTblArg001, with the kind of caption chosen on load from
''' ComMjVariable.PubStrSelectIndex5 as 1, 2 or 3. Load maps the ten text boxes into ObjtxtData,
''' sets how many are in use, hides the extra ones and fills the visible ones from the table. On
''' close, the edited texts are cut to 25 characters and written back, blank entries get a numbered
''' default, and every table entry is saved through P_UpdateMfCommon under code 100, 101 or 102.
''' </summary>
Public Class frmSetSubTitle
    '   大きさ最小サイズ
    Const ObjCnIntHeight As Integer = 370
    Const ObjCnIntWidth As Integer = 245
    ''' <summary>
    ''' Mode taken from PubStrSelectIndex5; it decides field count, box widths, default captions and
    ''' the save code.
    ''' </summary>
    Dim ObjIntJobMode As Integer
    Dim ObjtxtData() As TextBox
    ''' <summary>
    ''' Number of boxes in use: 10, 5 or 8. Closing copies only this many boxes back into the table.
    ''' </summary>
    Dim ObjIntMaxFld As Integer


    Private Sub frmSetSubTitle_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim IntCNT As Integer
        Dim IntMODE As Integer

        ' In modes 2 and 3, table entries past ObjIntMaxFld are not touched here and keep their
        ' earlier values. Appending "" turns a Nothing text into an empty string before it is cut
        ' to 25 characters.
        For IntCNT = 0 To ObjIntMaxFld - 1
            ComMjVariable.PubStrTblArg001(IntCNT) = P_GetStringLeft(ObjtxtData(IntCNT).Text & "", 25)
        Next
        ' Any blank or whitespace-only entry in the whole table gets a default with a 1-based
        ' number. For example, an empty entry at index 2 in mode 2 becomes "日付3".
        For IntCNT = 0 To UBound(ComMjVariable.PubStrTblArg001)
            If Trim(ComMjVariable.PubStrTblArg001(IntCNT) & "") = "" Then
                Select Case ObjIntJobMode
                    Case 1
                        ComMjVariable.PubStrTblArg001(IntCNT) = "CheckBox" & IntCNT + 1
                    Case 2
                        ComMjVariable.PubStrTblArg001(IntCNT) = "日付" & IntCNT + 1
                    Case 3
                        ComMjVariable.PubStrTblArg001(IntCNT) = "日付範囲" & IntCNT + 1
                End Select
            End If
        Next
        ' The save code follows the mode: 1 gives 100, 2 gives 101, 3 gives 102.
        Select Case ObjIntJobMode
            Case 1
                IntMODE = 100
            Case 2
                IntMODE = 101
            Case 3
                IntMODE = 102
        End Select
        For IntCNT = 0 To UBound(ComMjVariable.PubStrTblArg001)
            ' Each entry is saved under the mode code with its 1-based position as the second key,
            ' so index 0 is stored as "1".
            P_UpdateMfCommon(IntMODE.ToString, (IntCNT + 1).ToString, 0, ComMjVariable.PubStrTblArg001(IntCNT))
        Next
        ' The form is disposed only after all entries have been saved.
        Dispose()
    End Sub

    Private Sub frmSetSubTitle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim intKey As Short
        Dim ctrlKey As Short
        Dim ctrlKey2 As Short

        intKey = CShort(e.KeyCode)
        ' Dividing KeyData by &H10000 leaves only the modifier bits, so ctrlKey2 is zero only when
        ' no Shift, Ctrl or Alt is held.
        ctrlKey2 = CShort(e.KeyData \ &H10000)

        If e.Modifiers = Keys.Control Then
            ctrlKey = 1
        Else
            ctrlKey = 0
        End If

        '   F1-F12の処理
        If ctrlKey = 0 Then
            If ctrlKey2 = 0 Then
                Select Case intKey
                    Case Keys.F12
                        ' F12 with no modifier closes the form the same way the F12 button does,
                        ' which runs the save in FormClosed. BackColor is passed as the sender,
                        ' and the handler ignores both arguments.
                        CmdFkey_Click(BackColor, e)
                End Select
            Else
                Select Case intKey
                    Case Keys.F7, Keys.F8
                End Select
            End If
        End If

    End Sub

    Private Sub frmSetSubTitle_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim IntCNT As Integer

        ' Lets this form's KeyDown see keys before the focused text box gets them.
        KeyPreview = True
        ObjIntJobMode = CInt(ComMjVariable.PubStrSelectIndex5)
        Select Case ObjIntJobMode
            Case 1
                lblTitle.Text = "自由設定チェックボックス"
                ObjIntMaxFld = 10
            Case 2
                lblTitle.Text = "自由設定日付"
                ObjIntMaxFld = 5
            Case 3
                lblTitle.Text = "自由設定日付範囲"
                ObjIntMaxFld = 8
            Case Else
                Close()
        End Select
        lblTitle.Text = lblTitle.Text & "　タイトル設定"
        ' Always ten slots. The loop below sets TabIndex 0 to 9 so that pressing Enter moves
        ' through the boxes in order.
        ReDim ObjtxtData(9)
        ObjtxtData(0) = txtData01
        ObjtxtData(1) = txtData02
        ObjtxtData(2) = txtData03
        ObjtxtData(3) = txtData04
        ObjtxtData(4) = txtData05
        ObjtxtData(5) = txtData06
        ObjtxtData(6) = txtData07
        ObjtxtData(7) = txtData08
        ObjtxtData(8) = txtData09
        ObjtxtData(9) = txtData10
        For IntCNT = 0 To UBound(ObjtxtData)
            ObjtxtData(IntCNT).TabIndex = IntCNT
            Select Case ObjIntJobMode
                Case 1
                    ObjtxtData(IntCNT).Width = CInt(150 * ComMjVariable.PubDblAdjustFactor)
                    ' Mode 1 reads the first ten table entries.
                    ObjtxtData(IntCNT).Text = ComMjVariable.PubStrTblArg001(IntCNT)
                Case 2
                    ObjtxtData(IntCNT).Width = CInt(140 * ComMjVariable.PubDblAdjustFactor)
                    If IntCNT >= ObjIntMaxFld Then
                        ObjtxtData(IntCNT).Visible = False
                    Else
                        ObjtxtData(IntCNT).Text = ComMjVariable.PubStrTblArg001(IntCNT)
                    End If
                Case 3
                    ObjtxtData(IntCNT).Width = CInt(180 * ComMjVariable.PubDblAdjustFactor)
                    If IntCNT >= ObjIntMaxFld Then
                        ObjtxtData(IntCNT).Visible = False
                    Else
                        ObjtxtData(IntCNT).Text = ComMjVariable.PubStrTblArg001(IntCNT)
                    End If
            End Select
        Next
    End Sub

    Private Sub frmSetSubTitle_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        '　フォーム最小サイズ
        On Error Resume Next
        ' Pins the form to the scaled size, for example 444 by 294 with a factor of 1.2. Errors
        ' from these assignments are ignored.
        Height = CInt(ObjCnIntHeight * ComMjVariable.PubDblAdjustFactor)
        Width = CInt(ObjCnIntWidth * ComMjVariable.PubDblAdjustFactor)
        On Error GoTo 0
    End Sub

    Private Sub CmdFkey_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdFkey12.Click
        Close()
    End Sub

    Private Sub S_SelectAllEnter(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles txtData01.Enter, _
                    txtData02.Enter, _
                    txtData03.Enter, _
                    txtData04.Enter, _
                    txtData05.Enter, _
                    txtData06.Enter, _
                    txtData07.Enter, _
                    txtData08.Enter, _
                    txtData09.Enter, _
                    txtData10.Enter

        Dim txtControl As TextBox
        txtControl = CType(sender, TextBox)
        ' Selecting all of the text on entry means that typing replaces the old caption.
        txtControl.SelectAll()
    End Sub

    Private Sub txtImeControl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles txtData01.GotFocus, _
                    txtData02.GotFocus, _
                    txtData03.GotFocus, _
                    txtData04.GotFocus, _
                    txtData05.GotFocus, _
                    txtData06.GotFocus, _
                    txtData07.GotFocus, _
                    txtData08.GotFocus, _
                    txtData09.GotFocus, _
                    txtData10.GotFocus

        Dim txtControl As TextBox
        Dim pstrControlName As String

        txtControl = CType(sender, TextBox)
        pstrControlName = CType(sender, TextBox).Name
        ' Switches the IME off whenever a box gets focus.
        txtControl.ImeMode = ImeMode.Off
    End Sub

    Private Sub S_EnterKeyToNextControl(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
            Handles txtData01.KeyPress, _
                    txtData02.KeyPress, _
                    txtData03.KeyPress, _
                    txtData04.KeyPress, _
                    txtData05.KeyPress, _
                    txtData06.KeyPress, _
                    txtData07.KeyPress, _
                    txtData08.KeyPress, _
                    txtData09.KeyPress, _
                    txtData10.KeyPress

        If (e.KeyChar = ChrW(Keys.Return)) Then
            ' Enter moves to the next tab stop and wraps after the last box. Setting Handled keeps
            ' the Return character out of the box.
            SelectNextControl(CType(sender, Control), True, True, True, True)
            e.Handled = True
        End If
    End Sub

    Private Sub S_CmdF10KeyRun()
    End Sub

    ''' <summary>
    ''' Takes F10 before normal key handling, runs S_CmdF10KeyRun and returns True so the key goes
    ''' no further. All other keys take the usual path.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F10 Then
            S_CmdF10KeyRun()
            Return True
        Else
            Return MyBase.ProcessCmdKey(msg, keyData)
        End If
    End Function

End Class
