' Validates and normalises cells of the FpSpread1 grid as the user leaves them, and handles Enter
' in the grid and combo, plus inserting new rows. P_LeaveCellProc branches on the column just
' left. Code columns are looked up through P_ObjTransMfShohin, P_ObjTransMfCutomer or
' P_ObjTransDtOrderMember, the date column is checked and reformatted, and quantity or price edits
' trigger S_ReCalcTotalPrice. Columns 6 and 22 (with 23) hold the last accepted codes, so an
' unchanged value skips the lookup. S_SpdAddRow seeds a new row with the same "0" and empty values
' that the blank-input branches write. The Combo handlers share bEnterKey so that Enter does not
' open the drop-down.
Option Explicit On 

Imports System.Data.OleDb

Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when the value in the cell just left is accepted, and False when it is
    ''' rejected. On rejection the cell is usually painted red, and for lookups the active cell is
    ''' set back to it. Columns without a Case pass unchecked.
    ''' </summary>
    Private Function P_LeaveCellProc(ByVal InIntRow As Integer, ByVal InIntCol As Integer) As Boolean

        '入力チェック関数(名前を変更すればcase文の中に関数を記述出来ます)
        P_LeaveCellProc = False

        '列の設定
        Select Case InIntCol
            'トランザクション
            Case 3

                ' An empty cell and "0" both mean no code and take the reset branch below.
                If Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 3).Value & "") <> "" _
                    And Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 3).Value & "") <> "0" Then

                    ' Column 6 holds the last column-3 value that passed the lookup, so an equal
                    ' value is accepted without a new lookup. Appending Space(1) before Trim
                    ' leaves the compared text unchanged.
                    If Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 3).Value & Space(1)) _
                        <> Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 6).Value & Space(1)) Then
                        ' The row's normal colour, taken from column 1, is restored before the
                        ' lookup, so an earlier red mark clears on success and is repainted on
                        ' failure.
                        FpSpread1.ActiveSheet.Cells(InIntRow, 3).BackColor _
                        = FpSpread1.ActiveSheet.Cells(InIntRow, 1).BackColor
                        If P_ObjTransMfShohin(InIntRow, Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 3).Value & ""), 1) = False Then
                            FpSpread1.ActiveSheet.Cells(InIntRow, 3).BackColor _
                            = System.Drawing.Color.Red
                            FpSpread1.ActiveSheet.SetActiveCell(InIntRow, 3)
                            ' Makes the user's next keystrokes replace the rejected text rather
                            ' than append to it.
                            FpSpread1.EditModeReplace = True
                        Else
                            ' Caches the accepted value, so leaving the cell again without editing
                            ' skips the lookup.
                            FpSpread1.ActiveSheet.Cells(InIntRow, 6).Value _
                             = Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 3).Value & Space(1))
                            P_LeaveCellProc = True
                        End If
                    Else
                        P_LeaveCellProc = True
                    End If
                Else
                    ' Resets the row's dependent columns to the values S_SpdAddRow seeds. For a
                    ' fresh row, leaving column 3 empty stores "0" in both columns 3 and 6, so the
                    ' next comparison matches.
                    FpSpread1.ActiveSheet.Cells(InIntRow, 3).Value = "0"
                    FpSpread1.ActiveSheet.Cells(InIntRow, 6).Value = "0"
                    FpSpread1.ActiveSheet.Cells(InIntRow, 11).Value = "0"
                    FpSpread1.ActiveSheet.Cells(InIntRow, 4).Value = ""
                    FpSpread1.ActiveSheet.Cells(InIntRow, 5).Value = ""
                    FpSpread1.ActiveSheet.Cells(InIntRow, 30).Value = "0"
                    FpSpread1.ActiveSheet.Cells(InIntRow, 7).Value = "0"
                    P_LeaveCellProc = True
                End If
                '運賃
            Case 4
                ' Column 4 is compared against column 5 instead of column 6, and the lookup is
                ' called with mode 2.
                If Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 4).Value & "") <> "" Then

                    FpSpread1.ActiveSheet.Cells(InIntRow, 4).BackColor _
                    = FpSpread1.ActiveSheet.Cells(InIntRow, 1).BackColor

                    If Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 4).Value & "") _
                        <> Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 5).Value & "") Then

                        If P_ObjTransMfShohin(InIntRow, Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 4).Value & ""), 2) = False Then
                            FpSpread1.ActiveSheet.Cells(InIntRow, 4).BackColor _
                            = System.Drawing.Color.Red
                            FpSpread1.ActiveSheet.SetActiveCell(InIntRow, 4)
                            FpSpread1.EditModeReplace = True
                        Else
                            ' On success, column 6 is refreshed from column 3 rather than column
                            ' 4, keeping column 3's unchanged-value check in step with what column
                            ' 3 now holds.
                            FpSpread1.ActiveSheet.Cells(InIntRow, 6).Value _
                             = Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 3).Value & Space(1))
                            P_LeaveCellProc = True
                        End If
                    Else
                        P_LeaveCellProc = True
                    End If
                Else
                    ' If columns 4 and 5 are both empty, nothing is cleared. If column 5 still
                    ' holds an earlier value, the row is reset as in the column-3 branch. Either
                    ' way the cell is accepted.
                    If Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 5).Value & "") = "" Then
                    Else
                        FpSpread1.ActiveSheet.Cells(InIntRow, 3).Value = "0"
                        FpSpread1.ActiveSheet.Cells(InIntRow, 6).Value = "0"
                        FpSpread1.ActiveSheet.Cells(InIntRow, 11).Value = "0"
                        FpSpread1.ActiveSheet.Cells(InIntRow, 4).Value = ""
                        FpSpread1.ActiveSheet.Cells(InIntRow, 5).Value = ""
                        FpSpread1.ActiveSheet.Cells(InIntRow, 30).Value = "0"
                        FpSpread1.ActiveSheet.Cells(InIntRow, 7).Value = "0"
                    End If
                    P_LeaveCellProc = True
                End If

            '取引先
            Case 16
                ' Column 16 uses column 22 as its cache of the last accepted value, and column 28
                ' as the row's message cell.
                If Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 16).Value & "") <> "" _
                    And Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 16).Value & "") <> "0" Then


                    If Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 16).Value & Space(1)) _
                        <> Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 22).Value & Space(1)) Then

                        If P_ObjTransMfCutomer(InIntRow, 0, Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 16).Value & Space(1))) = False Then
                            ' On failure an error text goes into column 28, and both that cell and
                            ' column 16 turn red.
                            FpSpread1.ActiveSheet.Cells(InIntRow, 28).Value = "仕入先の翻訳に失敗しました。"
                            FpSpread1.ActiveSheet.Cells(InIntRow, 28).BackColor = System.Drawing.Color.Red
                            FpSpread1.ActiveSheet.Cells(InIntRow, 16).BackColor = System.Drawing.Color.Red
                            FpSpread1.ActiveSheet.SetActiveCell(InIntRow, 16)
                            FpSpread1.EditModeReplace = True
                        Else
                            ' On success the code is cached, focus jumps to column 25, and any
                            ' earlier message and red mark in column 28 are cleared.
                            FpSpread1.ActiveSheet.Cells(InIntRow, 22).Value = Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 16).Value & Space(1))
                            P_LeaveCellProc = True
                            FpSpread1.ActiveSheet.SetActiveCell(InIntRow, 25)
                            FpSpread1.ActiveSheet.Cells(InIntRow, 28).Value = ""
                            FpSpread1.ActiveSheet.Cells(InIntRow, 28).BackColor = FpSpread1.ActiveSheet.Cells(InIntRow, 1).BackColor
                        End If
                    Else
                        P_LeaveCellProc = True
                    End If
                Else
                    ' An empty value or "0" stores "0", clears column 24 and the message, and
                    ' moves to column 27. Column 22 then receives "0" (Trim of "0 "), matching a
                    ' freshly added row.
                    FpSpread1.ActiveSheet.Cells(InIntRow, 16).Value = "0"
                    FpSpread1.ActiveSheet.Cells(InIntRow, 24).Value = ""
                    FpSpread1.ActiveSheet.Cells(InIntRow, 28).Value = ""
                    FpSpread1.ActiveSheet.SetActiveCell(InIntRow, 27)
                    FpSpread1.ActiveSheet.Cells(InIntRow, 16).BackColor = FpSpread1.ActiveSheet.Cells(InIntRow, 1).BackColor
                    FpSpread1.ActiveSheet.Cells(InIntRow, 28).BackColor = FpSpread1.ActiveSheet.Cells(InIntRow, 1).BackColor
                    FpSpread1.ActiveSheet.Cells(InIntRow, 22).Value = Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 16).Value & Space(1))
                    P_LeaveCellProc = True
                End If


            ' Columns 17 and 18 are checked as a pair against the cached columns 22 and 23. An
            ' empty column 17 returns False. A failed P_ObjTransDtOrderMember lookup also returns
            ' False, without any colouring or cell move here.
            Case 18
                If Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 17).Value & "") <> "" Then

                    If Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 17).Value & "") = Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 22).Value & "") _
                        And Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 18).Value & "") = Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 23).Value & "") Then
                        P_LeaveCellProc = True
                    ElseIf P_ObjTransDtOrderMember(InIntRow, Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 17).Value & Space(1)), Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 18).Value & Space(1))) = False Then
                    Else
                        FpSpread1.ActiveSheet.Cells(InIntRow, 22).Value = Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 17).Value & Space(1))
                        FpSpread1.ActiveSheet.Cells(InIntRow, 23).Value = Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 18).Value & Space(1))
                        P_LeaveCellProc = True
                        FpSpread1.ActiveSheet.SetActiveCell(InIntRow, 25)
                    End If
                End If

            '返品先
            Case 21

                ' Column 21 shares the column-22 cache with column 16, so whichever of the two was
                ' accepted last sets the value the other is compared against.
                If Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 21).Value & "") <> "" _
                    And Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 21).Value & "") <> "0" Then

                    If Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 21).Value & Space(1)) _
                        <> Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 22).Value & Space(1)) Then

                        If Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 21).Value & Space(1)) = "0" Then
                            FpSpread1.ActiveSheet.Cells(InIntRow, 24).Value = ""
                            FpSpread1.ActiveSheet.Cells(InIntRow, 28).Value = ""
                            FpSpread1.ActiveSheet.SetActiveCell(InIntRow, 27)
                            FpSpread1.ActiveSheet.Cells(InIntRow, 28).BackColor = FpSpread1.ActiveSheet.Cells(InIntRow, 1).BackColor
                            FpSpread1.ActiveSheet.Cells(InIntRow, 16).BackColor = FpSpread1.ActiveSheet.Cells(InIntRow, 1).BackColor
                            P_LeaveCellProc = True
                        ElseIf P_ObjTransMfCutomer(InIntRow, 0, Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 21).Value & Space(1))) = False Then
                            FpSpread1.ActiveSheet.Cells(InIntRow, 28).Value = "返品先の翻訳に失敗しました。"
                            FpSpread1.ActiveSheet.Cells(InIntRow, 28).BackColor = System.Drawing.Color.Red
                            FpSpread1.ActiveSheet.Cells(InIntRow, 21).BackColor = System.Drawing.Color.Red
                            FpSpread1.ActiveSheet.SetActiveCell(InIntRow, 21)
                        Else
                            ' On success focus moves to column 27, the message and colours are
                            ' cleared, and the value is cached in column 22.
                            FpSpread1.ActiveSheet.SetActiveCell(InIntRow, 27)
                            FpSpread1.ActiveSheet.Cells(InIntRow, 28).Value = ""
                            FpSpread1.ActiveSheet.Cells(InIntRow, 28).BackColor = FpSpread1.ActiveSheet.Cells(InIntRow, 1).BackColor
                            FpSpread1.ActiveSheet.Cells(InIntRow, 21).BackColor = FpSpread1.ActiveSheet.Cells(InIntRow, 1).BackColor
                            FpSpread1.ActiveSheet.Cells(InIntRow, 22).Value = Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 21).Value & Space(1))
                            P_LeaveCellProc = True
                        End If

                    Else
                        P_LeaveCellProc = True

                    End If

                Else
                    '非表示列を初期化
                    FpSpread1.ActiveSheet.Cells(InIntRow, 21).Value = "0"
                    ' An empty value or "0" resets column 21 to "0", clears column 24 and the
                    ' message, and caches "0" in column 22.
                    FpSpread1.ActiveSheet.Cells(InIntRow, 24).Value = ""
                    FpSpread1.ActiveSheet.Cells(InIntRow, 28).Value = ""
                    FpSpread1.ActiveSheet.SetActiveCell(InIntRow, 27)
                    FpSpread1.ActiveSheet.Cells(InIntRow, 16).BackColor = FpSpread1.ActiveSheet.Cells(InIntRow, 1).BackColor
                    FpSpread1.ActiveSheet.Cells(InIntRow, 28).BackColor = FpSpread1.ActiveSheet.Cells(InIntRow, 1).BackColor
                    FpSpread1.ActiveSheet.Cells(InIntRow, 22).Value = Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 21).Value & Space(1))
                    P_LeaveCellProc = True
                End If

            '伝発日付
            Case 14
                ' The colour is reset first. A valid date, as judged by P_IsDate, is rewritten
                ' through P_DateFormat2 with mode 0. An invalid one turns red and returns False,
                ' without moving the active cell.
                FpSpread1.ActiveSheet.Cells(InIntRow, 14).BackColor = FpSpread1.ActiveSheet.Cells(InIntRow, 1).BackColor

                If P_IsDate(Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 14).Value & Space(1))) = True Then
                    FpSpread1.ActiveSheet.Cells(InIntRow, 14).Value = P_DateFormat2(Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 14).Value & Space(1)), 0)
                    P_LeaveCellProc = True
                Else
                    FpSpread1.ActiveSheet.Cells(InIntRow, 14).BackColor = System.Drawing.Color.Red
                End If

            '数量
            Case 11
                ' A non-numeric quantity is painted red and returns False, leaving the totals
                ' untouched.
                FpSpread1.ActiveSheet.Cells(InIntRow, 11).BackColor = FpSpread1.ActiveSheet.Cells(InIntRow, 1).BackColor
                If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 11).Value & Space(1))) = False Then
                    FpSpread1.ActiveSheet.Cells(InIntRow, 11).BackColor = System.Drawing.Color.Red
                Else
                    ' Column 30 feeds the format suffix built by P_GetNumFormatShosu, with 0 used
                    ' when column 30 is blank or not numeric. After a column-3 reset, column 30 is
                    ' "0", so both paths give the same format.
                    If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 30).Value & Space(1))) Then
                        FpSpread1.ActiveSheet.Cells(InIntRow, 11).Value = P_NumFormatVB(Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 11).Value), _
                                                                                                        "#,##0" & P_GetNumFormatShosu(Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 30).Value & Space(1))))
                    Else
                        FpSpread1.ActiveSheet.Cells(InIntRow, 11).Value = P_NumFormatVB(Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 11).Value), _
                                                                                                       "#,##0" & P_GetNumFormatShosu(0))
                    End If
                    ' The result is set before S_ReCalcTotalPrice, which runs only after the
                    ' quantity has been accepted and reformatted.
                    P_LeaveCellProc = True
                    '合計を計算
                    S_ReCalcTotalPrice(InIntRow)
                End If

            '単価
            Case 25
                ' The unit price is only checked for being numeric and is not reformatted. The
                ' totals are recalculated once it passes.
                FpSpread1.ActiveSheet.Cells(InIntRow, 25).BackColor = FpSpread1.ActiveSheet.Cells(InIntRow, 1).BackColor
                If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 25).Value & Space(1))) = False Then
                    FpSpread1.ActiveSheet.Cells(InIntRow, 25).BackColor = System.Drawing.Color.Red
                Else
                    '合計を計算
                    S_ReCalcTotalPrice(InIntRow)
                    P_LeaveCellProc = True
                End If

            Case Else
                ' Columns without validation are always accepted.
                P_LeaveCellProc = True
        End Select

    End Function

    Private Sub FpSpread1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FpSpread1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The active column is passed first and the row second, the order S_SpreadMoveNextCell
            ' takes them in.
            S_SpreadMoveNextCell(FpSpread1.ActiveSheet.ActiveColumnIndex, FpSpread1.ActiveSheet.ActiveRowIndex)
        End If
    End Sub


    Private Sub Combo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Combo.KeyDown
        ' Records whether the last key pressed in the combo was Enter. Any other key clears the
        ' flag.
        bEnterKey = (e.KeyCode = Keys.Enter)
    End Sub


    Private Sub Combo_DropDown(ByVal sender As Object, ByVal e As FarPoint.Win.DropDownEventArgs) Handles Combo.DropDown
        ' Cancels the drop-down when Enter set the flag, then clears the flag, so each Enter press
        ' suppresses at most one drop-down.
        e.Cancel = bEnterKey
        bEnterKey = False
    End Sub


    ''' <summary>
    ''' Inserts a blank row at InIntRow, shifting later rows down, and seeds its cells. InIntRow is
    ''' declared without a type.
    ''' </summary>
    Private Sub S_SpdAddRow(ByVal InIntRow)

        FpSpread1.ActiveSheet.AddRows(InIntRow, 1)

        Dim SpIntCount As Integer
        ' Walks columns 0 through 36 and gives each cell its empty value. These values match the
        ' values the P_LeaveCellProc reset branches write, so a new row compares as unchanged
        ' against its caches.
        For SpIntCount = 0 To 36
            Select Case SpIntCount
                ' Columns 0, 2 and 15 are left as AddRows creates them.
                Case 0, 2, 15
                Case 3, 6, 8, 9, 11, 12, 13, 16, 17, 18, 19, 20, 21, 22, 23, 25, 26, 29, 30, 31, 32, 33
                    Select Case SpIntCount '単価、数量チェック
                        Case 11, 25
                            ' Quantity (11) and unit price (25) start as "0.00", and the other
                            ' listed columns start as "0".
                            FpSpread1.ActiveSheet.Cells(InIntRow, SpIntCount).Value = "0.00"
                        Case Else
                            FpSpread1.ActiveSheet.Cells(InIntRow, SpIntCount).Value = "0"
                    End Select

                Case 4
                    FpSpread1.ActiveSheet.Cells(InIntRow, SpIntCount).Value = ""

                Case Else '文字列でからにすべき場所
                    FpSpread1.ActiveSheet.Cells(InIntRow, SpIntCount).Value = ""
            End Select
        Next

        ' RbtnIdKey decides whether typing starts in column 3 or column 4.
        If RbtnIdKey.Checked = True Then
            FpSpread1.ActiveSheet.SetActiveCell(InIntRow, 3)
        Else
            FpSpread1.ActiveSheet.SetActiveCell(InIntRow, 4)
        End If

        ' Focuses the grid so the user can type into the new row at once.
        FpSpread1.Focus()

    End Sub

End Class
