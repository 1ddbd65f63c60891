' Handles focus, key and grid events for the form's date text box, its combo box and the FpSpread1
' grid. The two input controls get IME settings on focus and full selection on entry. Enter moves
' to the next control, or from the combo runs the F5 button handler once a date is entered and an
' item is chosen. Leaving the date box rewrites its text. In the grid, entering edit mode sets the
' IME per column and attaches FpSpread1_KeyDown to the editing control, and leaving edit mode
' detaches it, so the two must stay paired. Cell leave and enter checks act only when
' ObjIntJobMode is C_JOBADO or C_JOBUPD.
Partial Class frm_Main
    Inherits System.Windows.Forms.Form

Private Sub txtImeControlGotFosuc(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNyuShukoDay.GotFocus, CmbKubun.GotFocus
    Dim txt As System.Windows.Forms.TextBox
    Dim cmb As System.Windows.Forms.ComboBox
    Dim nam As String
    ' Matching is on the exact runtime class name, so a control derived from TextBox or ComboBox
    ' falls through both cases. Both wired controls end up with Disable; the Off branches apply
    ' only to other controls of these types.
    nam = sender.GetType.Name.ToString()
    Select Case nam
        Case "TextBox"
            txt = CType(sender, System.Windows.Forms.TextBox)
            Select Case txt.Name
                Case "txtNyuShukoDay"
                    txt.ImeMode = Windows.Forms.ImeMode.Disable
                Case Else
                    txt.ImeMode = Windows.Forms.ImeMode.Off
            End Select
        Case "ComboBox"
            cmb = CType(sender, System.Windows.Forms.ComboBox)
            Select Case cmb.Name
                Case "CmbKubun"
                    cmb.ImeMode = Windows.Forms.ImeMode.Disable
                Case Else
                    cmb.ImeMode = Windows.Forms.ImeMode.Off
            End Select
    End Select
End Sub
Private Sub S_EnterKeyToNextControl(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNyuShukoDay.KeyPress, CmbKubun.KeyPress
    '押されたキーが rturn かどうか調べる
    If e.KeyChar = ChrW(Keys.Return) Then
        If Me.ActiveControl.Name = CmbKubun.Name Then
            ' Concatenating "" turns a Nothing text into an empty string before Trim.
            ' SelectedIndex is -1 when nothing is chosen. And evaluates both sides.
            If P_IsDate(Trim(txtNyuShukoDay.Text & "")) And CmbKubun.SelectedIndex >= 0 Then
                ' The KeyPressEventArgs is passed as plain EventArgs. e.Handled is not set on this
                ' path.
                BtnF5_Click((sender), (e))
            Else
                '次のコントロールにフォーカスを移す
                Me.SelectNextControl(CType(sender, System.Windows.Forms.Control), True, True, True, True)
                '発生したイベントをキャンセルする
                e.Handled = True
            End If
        Else
            '次のコントロールにフォーカスを移す
            Me.SelectNextControl(CType(sender, System.Windows.Forms.Control), True, True, True, True)
            ' Marking the key handled keeps the Enter character from reaching the control.
            e.Handled = True
        End If
    End If

End Sub
Private Sub S_SelectAllEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNyuShukoDay.Enter, CmbKubun.Enter
    Dim txt As System.Windows.Forms.TextBox
    Dim cmb As System.Windows.Forms.ComboBox
    Dim nam As String
    nam = sender.GetType.Name.ToString()
    Select Case nam
        Case "TextBox"
            txt = CType(sender, System.Windows.Forms.TextBox)
            txt.SelectAll()
        Case "ComboBox"
            cmb = CType(sender, System.Windows.Forms.ComboBox)
            cmb.SelectAll()
    End Select

End Sub

Private Sub S_ControlLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNyuShukoDay.Leave, CmbKubun.Leave
    Dim txt As System.Windows.Forms.TextBox
    Dim cmb As System.Windows.Forms.ComboBox
    Dim nam As String
    nam = sender.GetType.Name.ToString()
    Select Case nam
        Case "TextBox"
            txt = CType(sender, System.Windows.Forms.TextBox)
            Select Case txt.Name
                Case "txtNyuShukoDay"
                    ' Whatever was typed is replaced by P_DateFormat2's result for argument 0 each
                    ' time focus leaves.
                    txt.Text = P_DateFormat2(txt.Text, 0)
                Case Else
            End Select
        Case "ComboBox"
            cmb = CType(sender, System.Windows.Forms.ComboBox)
            Select Case cmb.Name
                Case "CmbKubun"
                Case Else
            End Select
    End Select

End Sub

Private Sub FpSpread1_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles FpSpread1.ButtonClicked
    '<<<248
    If e.Row < 0 Then
        Exit Sub
    End If
    Select Case e.Column
        Case 0, 2, 15
            ' The active row index is passed, not e.Row.
            Call S_SelectedGrid(FpSpread1.ActiveSheet.ActiveRow.Index, e.Column)
    End Select
End Sub
Private Sub FpSpread1_EditModeOff(ByVal sender As Object, ByVal e As System.EventArgs) Handles FpSpread1.EditModeOff
    '４６５　Programing 番号申請対応で追加
    Dim kd As KeyEventHandler = AddressOf FpSpread1_KeyDown
    ' A new delegate from AddressOf compares equal to the one added in FpSpread1_EditModeOn
    ' because it targets the same method on the same form, so removal succeeds.
    RemoveHandler FpSpread1.EditingControl.KeyDown, kd
End Sub

Private Sub FpSpread1_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles FpSpread1.EditModeOn
    '４６５　Programing 番号申請対応で追加
    Dim intRow As Integer
    Dim intCol As Integer

    intRow = FpSpread1.ActiveSheet.ActiveRowIndex
    intCol = FpSpread1.ActiveSheet.ActiveColumnIndex

    Select Case intCol
        Case 3, 4, 8, 9, 11, 12, 13, 14, 16, 17, 18, 19, 20, 21, 25
            FpSpread1.EditingControl.ImeMode = Windows.Forms.ImeMode.Disable
        Case 27
            FpSpread1.EditingControl.ImeMode = Windows.Forms.ImeMode.Hiragana
        Case Else
            FpSpread1.EditingControl.ImeMode = Windows.Forms.ImeMode.Off

    End Select

    Dim kd As KeyEventHandler = AddressOf FpSpread1_KeyDown
    ' Each edit-mode start adds one subscription. Without the matching removal, every key press
    ' would run FpSpread1_KeyDown once per earlier edit.
    AddHandler FpSpread1.EditingControl.KeyDown, kd

End Sub

Private Sub FpSpread1_LeaveCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles FpSpread1.LeaveCell
    'データ入力チェック
    If Not ObjIntJobMode = C_JOBADO And Not ObjIntJobMode = C_JOBUPD Then
        ' Both tests must hold, so the check runs only in those two modes.
        Exit Sub
    End If

    If Not P_LeaveCellProc(e.Row, e.Column) Then
        ' Cancel keeps the cursor in the cell when P_LeaveCellProc returns False.
        e.Cancel = True
        Exit Sub
    End If
End Sub

Private Sub FpSpread1_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles FpSpread1.EnterCell
    If Not ObjIntJobMode = C_JOBADO And Not ObjIntJobMode = C_JOBUPD Then
        Exit Sub
    End If
    '状態が異動（赤）の場合、賞状番号１へ
    If e.Column = 11 Then
        ' For example, entering row 5, column 11 while cell (5,3) is red moves the cursor to (5,3)
        ' if RbtnIdKey is checked, else to (5,4).
        If FpSpread1.ActiveSheet.Cells(e.Row, 3).BackColor = Color.Red Then
            If RbtnIdKey.Checked = True Then
                FpSpread1.ActiveSheet.SetActiveCell(e.Row, 3)
            Else
                FpSpread1.ActiveSheet.SetActiveCell(e.Row, 4)
            End If
        End If
    End If
End Sub
End Class
