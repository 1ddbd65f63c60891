' Maps the twelve function-key buttons, and the matching keys, to actions on the FpSpread1 grid
' and the form. The actions are resizing, a barcode search, row select/delete/insert/append,
' moving the active row up or down, and closing. KeyDown sends plain F-keys through CmdFkey_Click,
' passing the button as sender, so both paths behave the same. F10 is taken earlier in
' ProcessCmdKey and runs S_CmdF10KeyRun. When PubIntJobMode and ObjIntJobMode mark an editing
' mode, FormClosing validates, recalculates and saves, and cancels the close if any step fails.
' FormClosed then stores the form size and the Menu_GenkaView state, and disposes the form.
Partial Public Class frm_SubMember
    Inherits System.Windows.Forms.Form

    Private Sub CmdFkey_Click(ByVal sender As Object, ByVal e As EventArgs) _
    Handles CmdFkey12.Click, CmdFkey11.Click, CmdFkey10.Click, _
            CmdFkey9.Click, CmdFkey8.Click, _
            CmdFkey7.Click, CmdFkey6.Click, CmdFkey5.Click, _
            CmdFkey4.Click, CmdFkey3.Click, CmdFkey2.Click, _
            CmdFkey1.Click

        ' A disabled button, or one with blank text, runs nothing. The one exception is CmdFkey10,
        ' which instead sends an ESC keystroke to the focused control. Both conditions are always
        ' evaluated because Or does not short-circuit.
        If Not CType(sender, Button).Enabled Or CType(sender, Button).Text = "" Then
            If CType(sender, Button).Name = CmdFkey10.Name Then
                ' Any error from SendKeys.Send is ignored, and normal error handling is restored
                ' before the Exit Sub.
                On Error Resume Next
                System.Windows.Forms.SendKeys.Send("{ESC}")
                On Error GoTo 0
            End If

            Exit Sub
        End If

        Select Case CType(sender, Button).Name
            Case CmdFkey1.Name

                '拡大・縮小
            Case CmdFkey2.Name
                ' Restores the stored default size and recentres the form. Errors from either step
                ' are ignored.
                On Error Resume Next
                '初期化
                Me.Width = ObjDefaultWidth
                Me.Height = ObjDefaultHeigt
                Call ComMjForm.S_MoveFormCenter(Me)
                On Error GoTo 0

                '検索
            Case CmdFkey3.Name
                ' ReDim (0) leaves each array with one element and an upper bound of 0. The later
                ' UBound > 0 test is therefore true only if the dialogs grew PubStrArgTable1.
                ReDim PubStrArgTable1(0)            '第一Key
                ReDim PubStrArgTable2(0)            '第二Key

                Call ComFrmBarCodeEntry.ShowDialog()
                Call ComFrmMsgDummy.ShowDialog()
                ' After both modal dialogs close, this form is reactivated before any result is
                ' applied.
                Me.Activate()
                If UBound(PubStrArgTable1) > 0 Then
                    Call S_SetBarCodeData()
                End If
            Case CmdFkey4.Name

                '仮締め
            Case CmdFkey5.Name
                ' The active row's index must be non-negative before S_Selected gets it. F7
                ' applies the same guard before calling S_Deleted.
                If Me.FpSpread1.ActiveSheet.ActiveRow.Index >= 0 Then
                    Call S_Selected(FpSpread1.ActiveSheet.ActiveRow.Index)
                End If
            Case CmdFkey6.Name

                '請求締め
            Case CmdFkey7.Name
                If Me.FpSpread1.ActiveSheet.ActiveRow.Index >= 0 Then
                    Call S_Deleted(FpSpread1.ActiveSheet.ActiveRow.Index)
                End If
            Case CmdFkey8.Name
                ' Editing modes are PubIntJobMode 2 or 3 combined with ObjIntJobMode 1 to 6. In
                ' these modes no row is added while P_DataCheckMemberEntry fails. Instead, a
                ' message asks the user to delete invalid product codes.
                If (PubIntJobMode = 2 Or PubIntJobMode = 3) _
                    And (ObjIntJobMode = 1 Or ObjIntJobMode = 2 Or ObjIntJobMode = 3 Or _
                     ObjIntJobMode = 4 Or ObjIntJobMode = 5 Or ObjIntJobMode = 6) Then
                    If Not P_DataCheckMemberEntry() Then
                        Call ComMjMsgBox.S_MsgBox("無効な商品コードを削除して下さい。", "S", 1)
                        Exit Sub
                    End If
                End If
                ' An empty sheet gets its first row at index 0. Otherwise F8 inserts at the active
                ' row. With 5 rows and the active row at 2, S_SpdAddRow(2) is called.
                If FpSpread1.ActiveSheet.RowCount <= 0 Then
                    Call Me.S_SpdAddRow(0)
                Else
                    If Me.FpSpread1.ActiveSheet.ActiveRow.Index >= 0 Then
                        Call Me.S_SpdAddRow(FpSpread1.ActiveSheet.ActiveRow.Index)
                    End If
                End If

            Case CmdFkey9.Name

                If (PubIntJobMode = 2 Or PubIntJobMode = 3) _
                    And (ObjIntJobMode = 1 Or ObjIntJobMode = 2 Or ObjIntJobMode = 3 Or _
                     ObjIntJobMode = 4 Or ObjIntJobMode = 5 Or ObjIntJobMode = 6) Then
                    If Not P_DataCheckMemberEntry() Then
                        Call ComMjMsgBox.S_MsgBox("無効な商品コードを削除して下さい。", "S", 1)
                        Exit Sub
                    End If
                End If
                If FpSpread1.ActiveSheet.RowCount <= 0 Then
                    Call Me.S_SpdAddRow(0)
                Else
                    If Me.FpSpread1.ActiveSheet.ActiveRow.Index >= 0 Then
                        ' F9 passes RowCount, which appends after the last row. With 5 rows it
                        ' calls S_SpdAddRow(5), whichever row is active, as long as an active row
                        ' exists.
                        Call Me.S_SpdAddRow(FpSpread1.ActiveSheet.RowCount)
                    End If
                End If

            Case CmdFkey10.Name
                Call S_CmdF10KeyRun()

            Case CmdFkey11.Name
                If FpSpread1.ActiveSheet.RowCount > 0 Then
                    ' The last row cannot move down. With 4 rows and active row 1, row 1 moves to
                    ' index 2 and the active cell becomes row 2, column 2.
                    If FpSpread1.ActiveSheet.ActiveRowIndex < FpSpread1.ActiveSheet.RowCount - 1 Then
                        FpSpread1.ActiveSheet.SetActiveCell(FpSpread1.ActiveSheet.ActiveRowIndex, 0)
                        FpSpread1.ActiveSheet.MoveRow(FpSpread1.ActiveSheet.ActiveRowIndex, FpSpread1.ActiveSheet.ActiveRowIndex + 1, True)
                        FpSpread1.ActiveSheet.SetActiveCell(FpSpread1.ActiveSheet.ActiveRowIndex + 1, 2)
                    End If
                End If

            Case CmdFkey12.Name
                ' Close raises FormClosing, which can cancel it in editing modes.
                Me.Close()

        End Select
    End Sub


    Private Sub frm_SubMember_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Height and width go to FormSize.ini under a key built as Title-Title-FormName.
        Call ComMjForm.P_PutFormSizeData(PubStrCurrentPath & "FormSize.ini", My.Application.Info.Title & "-" & My.Application.Info.Title _
                                         & "-" & Me.Name, Me.Height, Me.Width)
        '↓↓↓2015.04.24 原価表示
        If Menu_GenkaView.Checked Then
            ' Stores 1 or 0 under GenakaView in the application's own ini file. The result of the
            ' write is not acted on in either branch.
            If Not ComMjAPI.P_IniWrite(PubStrCurrentPath & My.Application.Info.Title & ".ini", Me.Name.ToString, "GenakaView", 1) Then
            End If
        Else
            Call ComMjAPI.P_IniWrite(PubStrCurrentPath & My.Application.Info.Title & ".ini", Me.Name.ToString, "GenakaView", 0)
        End If
        '↑↑↑2015.04.24 原価表示

        Call Me.Dispose()
    End Sub

    ''' <summary>
    ''' Outside editing modes the form closes without checks or saving. In editing modes the steps
    ''' run in order: entry check, S_ReCalc, P_DataCheck, P_Update. The first failure sets e.Cancel
    ''' and keeps the form open.
    ''' </summary>
    Private Sub frm_SubMember_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If (PubIntJobMode = 2 Or PubIntJobMode = 3) _
            And (ObjIntJobMode = 1 Or ObjIntJobMode = 2 Or ObjIntJobMode = 3 Or _
             ObjIntJobMode = 4 Or ObjIntJobMode = 5 Or ObjIntJobMode = 6) Then
            If Not P_DataCheckMemberEntry() Then
                Call ComMjMsgBox.S_MsgBox("無効な商品コードを削除して下さい。", "S", 1)
                e.Cancel = True
                Exit Sub
            End If
            ' Recalculation runs first, so P_DataCheck and P_Update work on the recalculated
            ' values.
            Call S_ReCalc()
            If Not P_DataCheck() Then
                e.Cancel = True
                Exit Sub
            End If

            ' A failed save shows a message and cancels the close.
            If Not P_Update() Then
                Call ComMjMsgBox.S_MsgBox("設定値の保存に失敗しました。", "S", 1)
                e.Cancel = True
                Exit Sub
            End If

        End If

    End Sub


    Private Sub frm_SubMember_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Dim KeyCode As Short = e.KeyCode
        ' KeyData holds modifier flags above the low 16 bits. Integer division by &H10000 gives
        ' Shift=1, Control=2 and Alt=4. For Shift+F5, KeyData is &H10074, which gives 1.
        Dim Shift As Short = e.KeyData \ &H10000
        Dim IntControlKey As Short
        ' Only a Control-only modifier sets IntControlKey to 1. Any other combination, including
        ' none, gives 0.
        Select Case e.Modifiers
            Case Keys.Control
                IntControlKey = 1
            Case Else
                IntControlKey = 0
        End Select
        If IntControlKey = 0 Then
            'ControlKeyが押されていない場合
            Select Case Shift

                'ShiftKeyもControlkeyも押されていない場合
                Case 0
                    Select Case KeyCode
                        Case Windows.Forms.Keys.Enter

                            ' In editing modes, Enter acts only when the grid has focus and has
                            ' rows. Column 0 selects the active row, and column 1 deletes it.
                            If (PubIntJobMode = 2 Or PubIntJobMode = 3) _
                                And (ObjIntJobMode = 1 Or ObjIntJobMode = 2 Or ObjIntJobMode = 3 Or _
                             ObjIntJobMode = 4 Or ObjIntJobMode = 5 Or ObjIntJobMode = 6) Then
                                If FpSpread1.ActiveSheet.RowCount <= 0 Then
                                    Exit Sub
                                End If

                                If Me.ActiveControl.Name <> FpSpread1.Name Then
                                    Exit Sub
                                End If

                                '自社
                                If FpSpread1.ActiveSheet.ActiveColumn.Index = 0 Then
                                    If Me.FpSpread1.ActiveSheet.ActiveRow.Index >= 0 Then
                                        Call S_Selected(FpSpread1.ActiveSheet.ActiveRow.Index)
                                    End If
                                End If
                                If FpSpread1.ActiveSheet.ActiveColumn.Index = 1 Then
                                    If Me.FpSpread1.ActiveSheet.ActiveRow.Index >= 0 Then
                                        Call S_Deleted(FpSpread1.ActiveSheet.ActiveRow.Index)
                                    End If
                                End If
                            End If
                        Case Windows.Forms.Keys.F1    'クリア
                            ' F-keys are routed through the click handler with the button as
                            ' sender, so the same Enabled and Text checks apply.
                            Call CmdFkey_Click(CmdFkey1, e)
                        Case Windows.Forms.Keys.F2   '実行
                            Call CmdFkey_Click(CmdFkey2, e)
                        Case Windows.Forms.Keys.F3   '再表示
                            Call CmdFkey_Click(CmdFkey3, e)
                        Case Windows.Forms.Keys.F4
                            Call CmdFkey_Click(CmdFkey4, e)
                        Case Windows.Forms.Keys.F5   'F検索　
                            Call CmdFkey_Click(CmdFkey5, e)
                        Case Windows.Forms.Keys.F6   'F検索　
                            Call CmdFkey_Click(CmdFkey6, e)
                        Case Windows.Forms.Keys.F7
                            Call CmdFkey_Click(CmdFkey7, e)
                        Case Windows.Forms.Keys.F8  '行挿入
                            Call CmdFkey_Click(CmdFkey8, e)
                        Case Windows.Forms.Keys.F9  '行削除
                            Call CmdFkey_Click(CmdFkey9, e)
                        Case Windows.Forms.Keys.F10 '前の行
                            ' F10 here also requires the button to be visible, which the click
                            ' path does not check.
                            If CmdFkey10.Enabled And CmdFkey10.Visible Then
                                Call S_CmdF10KeyRun()
                            End If
                        Case Windows.Forms.Keys.F11 '後の行
                            Call CmdFkey_Click(CmdFkey11, e)
                        Case Windows.Forms.Keys.F12 '終了画面へ戻る
                            Call CmdFkey_Click(CmdFkey12, e)
                    End Select

                Case 1 'ShiftKeyが押されている場合
                    Select Case KeyCode
                        Case Windows.Forms.Keys.F7
                        Case Windows.Forms.Keys.F8
                        Case Windows.Forms.Keys.F1
                        Case Windows.Forms.Keys.F2
                        Case Windows.Forms.Keys.F3
                        Case Windows.Forms.Keys.F4
                        Case Windows.Forms.Keys.F5
                        Case Windows.Forms.Keys.F6
                    End Select

                Case 2 'ControlKeyが押されている場合

                Case 4 'ATLキーが押されている場合

            End Select

        End If

    End Sub

    ''' <summary>
    ''' Moves the active row up one place. Row 0 cannot move. With active row 3, row 3 moves to
    ''' index 2 and the active cell becomes row 2, column 2.
    ''' </summary>
    Private Sub S_CmdF10KeyRun()
        'マイナス
        If FpSpread1.ActiveSheet.RowCount > 0 Then
            If FpSpread1.ActiveSheet.ActiveRow.Index > 0 Then
                FpSpread1.ActiveSheet.SetActiveCell(FpSpread1.ActiveSheet.ActiveRowIndex, 0)
                FpSpread1.ActiveSheet.MoveRow(FpSpread1.ActiveSheet.ActiveRowIndex, FpSpread1.ActiveSheet.ActiveRowIndex - 1, True)
                FpSpread1.ActiveSheet.SetActiveCell(FpSpread1.ActiveSheet.ActiveRowIndex - 1, 2)
            End If
        End If
    End Sub

    '-------------------------------------------------------------------------------
    '　機能：Ｆ１０キー処理
    '　引数：プロトコル
    '　戻値：
    '-------------------------------------------------------------------------------
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        ' keyData includes modifiers, so only a plain F10 matches. Shift+F10 goes to the base
        ' handler.
        If keyData = System.Windows.Forms.Keys.F10 Then
            If Me.CmdFkey10.Enabled Then
                Call S_CmdF10KeyRun()
            End If
            ' Returning True marks F10 as handled even when CmdFkey10 is disabled. This keeps the
            ' key from reaching the default processing that would otherwise handle it.
            Return True
        Else

            Return MyBase.ProcessCmdKey(msg, keyData)
        End If

    End Function


End Class
