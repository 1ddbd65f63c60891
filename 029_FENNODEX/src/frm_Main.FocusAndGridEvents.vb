' Wires keyboard and focus behaviour for the form's date text box, its combo box and the FpSpread1
' grid. Entering either box sets its IME mode and selects its text. Leaving the date box rewrites
' its text through MjComStringProc.P_DateFormat2. Enter in either box moves focus onward, or from
' the combo box runs BtnF5_Click once a date and a selection are present. In the grid, button
' clicks in columns 0, 2 and 15 go to S_SelectedGrid, and edit mode sets the editor's IME by
' column and attaches FpSpread1_KeyDown for the span of the edit. Cell enter and leave checks run
' only while ObjIntJobMode is 2 or 3.
Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

#Region "全てのボックスでフォーカス取得、喪失"
    Private Sub txtImeControlGotFosuc(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
     txtNyuShukoDay.GotFocus, CmbKubun.GotFocus
        Dim ClassName As String

        ' Dispatch uses the runtime type name, so a subclass of TextBox or ComboBox matches
        ' neither case and is left unchanged.
        ClassName = sender.GetType.Name.ToString

        Select Case ClassName
            Case "TextBox"

                With CType(sender, System.Windows.Forms.TextBox)
                    ' Both handled controls fall into the Disable branch; the Else branches apply
                    ' only if other controls join the Handles list.
                    Select Case .Name
                        Case "txtNyuShukoDay"
                            .ImeMode = Windows.Forms.ImeMode.Disable
                        Case Else
                            .ImeMode = Windows.Forms.ImeMode.Off
                    End Select
                End With

            Case "ComboBox"

                With CType(sender, System.Windows.Forms.ComboBox)
                    Select Case .Name
                        Case "CmbKubun"
                            .ImeMode = Windows.Forms.ImeMode.Disable
                        Case Else
                            .ImeMode = Windows.Forms.ImeMode.Off
                    End Select
                End With
        End Select
    End Sub

#End Region

#Region "全てのコントロールで↓Returnキー押下"
    'EnterキーをTabキーに変換＆予約作成処理ボタンに
    Private Sub S_EnterKeyToNextControl( _
                               ByVal sender As Object, _
                               ByVal e As System.Windows.Forms.KeyPressEventArgs) _
                               Handles CmbKubun.KeyPress, txtNyuShukoDay.KeyPress

        ' Only the carriage return from Enter is acted on; every other key passes through
        ' untouched.
        If e.KeyChar = ControlChars.Cr Then

            If Me.ActiveControl.Name = CmbKubun.Name Then
                ' Appending "" turns a Nothing Text into an empty string before IsDate. The
                ' non-short-circuit And evaluates both tests, and SelectedIndex -1 means no item
                ' is chosen.
                If IsDate(Trim(txtNyuShukoDay.Text & "")) And CmbKubun.SelectedIndex >= 0 Then
                    ' On this path the key is not marked handled, and the F5 handler receives the
                    ' KeyPressEventArgs as its EventArgs.
                    Call BtnF5_Click(sender, e)
                    Exit Sub
                Else
                    Call Me.SelectNextControl(CType(sender, Control), True, True, True, True)

                    ' Marking the key handled keeps the control from also processing the carriage
                    ' return after focus has moved.
                    e.Handled = True
                End If
            Else
                Call Me.SelectNextControl(CType(sender, Control), True, True, True, True)

                e.Handled = True
            End If

        End If
    End Sub

#End Region

#Region "全てのボックスで文字選択"
    Private Sub S_SelectAllEnter( _
                                ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles _
                                 txtNyuShukoDay.Enter, CmbKubun.Enter
        Dim ClassName As String

        ClassName = sender.GetType.Name.ToString

        Select Case ClassName
            Case "TextBox"

                With CType(sender, System.Windows.Forms.TextBox)
                    .SelectAll()
                End With

            Case "ComboBox"

                With CType(sender, System.Windows.Forms.ComboBox)
                    .SelectAll()
                End With

        End Select

    End Sub
#End Region

#Region "全てのボックスでフォーカス喪失"
    Private Sub S_ControlLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
             txtNyuShukoDay.Leave, CmbKubun.Leave
        Dim ClassName As String
        ClassName = sender.GetType.Name.ToString

        Select Case ClassName
            Case "TextBox"

                With CType(sender, System.Windows.Forms.TextBox)
                    Select Case .Name
                        Case "txtNyuShukoDay"
                            ' The text is reformatted on every exit, even when unchanged, so
                            ' whatever P_DateFormat2 returns replaces what was typed.
                            .Text = MjComStringProc.P_DateFormat2(.Text, 0)
                    End Select
                End With

            Case "ComboBox"

                With CType(sender, System.Windows.Forms.ComboBox)
                    Select Case .Name
                        Case "CmbKubun"
                    End Select
                End With
        End Select
    End Sub

#End Region

#Region "グリッド処理"

#Region " 行消去ボタン/全件選択データ消去ボタン/    "

    Private Sub FpSpread1_ButtonClicked(ByVal sender As Object, _
                           ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) _
                           Handles FpSpread1.ButtonClicked

        ' Clicks reported with a negative row are ignored.
        If e.Row < 0 Then Exit Sub
        Select Case e.Column
            Case 0, 2, 15
                ' The sheet's active row is passed instead of e.Row, so the clicked row must
                ' already be active for the right row to be processed.
                S_SelectedGrid(FpSpread1.ActiveSheet.ActiveRow.Index, e.Column)
        End Select

    End Sub

#End Region

#Region " 編集モード開始前処理/終了後処理       "
    Private Sub FpSpread1_EditModeOff(ByVal sender As Object, ByVal e As System.EventArgs) _
                                                             Handles FpSpread1.EditModeOff
        ' Detaching here pairs with the AddHandler in EditModeOn; without it, each edit would
        ' stack another KeyDown subscription.
        RemoveHandler FpSpread1.EditingControl.KeyDown, AddressOf FpSpread1_KeyDown
    End Sub


    ''' <summary>
    ''' Each edit attaches FpSpread1_KeyDown to the current editing control, and EditModeOff removes
    ''' it again.
    ''' </summary>
    Private Sub FpSpread1_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) _
                                                             Handles FpSpread1.EditModeOn
        Dim ActRow As Integer
        Dim ActCol As Integer

        ActRow = FpSpread1.ActiveSheet.ActiveRowIndex
        ActCol = FpSpread1.ActiveSheet.ActiveColumnIndex

        Select Case ActCol
            ' These columns get IME disabled, column 27 opens in Hiragana, and all other columns
            ' get IME off.
            Case 3, 4, 8, 9, 11, 12, 13, 14, 16, 17, 18, 19, 20, 21, 25
                FpSpread1.EditingControl.ImeMode = Windows.Forms.ImeMode.Disable

            Case 27
                FpSpread1.EditingControl.ImeMode = Windows.Forms.ImeMode.Hiragana
            Case Else
                FpSpread1.EditingControl.ImeMode = Windows.Forms.ImeMode.Off
        End Select

        '↓Returnキーとして動作させるためのアクションを追加します
        AddHandler FpSpread1.EditingControl.KeyDown, AddressOf FpSpread1_KeyDown
    End Sub

#End Region

#Region " セルを離れる直前に実行するイベント処理"
    Private Sub FpSpread1_LeaveCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles FpSpread1.LeaveCell
        ' Only job modes 2 and 3 validate; in any other mode the cell can be left freely.
        If ObjIntJobMode <> 2 And ObjIntJobMode <> 3 Then
            Exit Sub
        End If

        If P_LeaveCellProc(e.Row, e.Column) = False Then
            ' Cancelling keeps the active cell in place whenever P_LeaveCellProc rejects the row
            ' and column being left.
            e.Cancel = True
            Exit Sub
        End If

    End Sub

#End Region

#Region " セルに入った直後に実行するイベント処理   "
    Private Sub FpSpread1_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles FpSpread1.EnterCell

        If ObjIntJobMode <> 2 And ObjIntJobMode <> 3 Then
            Exit Sub
        End If

        ' Entering column 11 on a row whose column 3 is red sends focus to column 3 if RbtnIdKey
        ' is checked, otherwise to column 4.
        If e.Column = 11 Then
            If FpSpread1.ActiveSheet.Cells(e.Row, 3).BackColor = Color.Red Then
                If RbtnIdKey.Checked = True Then
                    FpSpread1.ActiveSheet.SetActiveCell(e.Row, 3)
                Else
                    FpSpread1.ActiveSheet.SetActiveCell(e.Row, 4)

                End If

            End If
        End If
    End Sub
#End Region

#End Region

End Class
