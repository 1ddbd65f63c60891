' Checks and normalises a cell of the FpSpread1 grid after the cursor leaves it, and adds grid
' navigation and row insertion. Product and customer codes are looked up through the P_ObjTrans
' helpers. Dates and quantities are reformatted, and totals are recalculated through
' S_ReCalcTotalPrice. A failed cell is painted red and the cursor is sent back to it. Hidden
' columns (6, 5, 22, 23) keep the last accepted values, so an unchanged entry skips the lookup. A
' shared flag, bEnterKey, lets the combo's KeyDown handler stop the DropDown that follows an Enter
' press.
Option Strict Off
Option Explicit On

Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports System.Drawing.Printing
Imports MjLibHZ0.MSpreadTypeCustomize
Imports MjLibHZ0.FenrobexSpreadSearchForm
Imports MjLibHZ0.MfSpdCmdCust
Imports MjLibHZ0.MSpreadEvents
Imports MjLibHZ0.FenrobexBeanClass
Imports MjLibHZ0.FenrobexSpreadAfterGet
Imports MjLibHZ0.FenrobexSpreadSearchFormVariable

Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

#Region "独自メソッド"

    '=========================================================================================
    ' 処理概要   :セル移動後に適宜、各セルに値焼きこみ処理を行う
    ' 返り値     :True=OK , False=NG
    ' 引き数     :ByVal InIntRow As Integer
    '           :ByVal InIntCol As Integer
    ' 機能説明   :変更が行われた場合セルへ判定結果を焼きこみ、値の整合性を図る為の処理
    '注意事項   :
    '=========================================================================================
    Private Function P_LeaveCellProc(ByVal InIntRow As Integer, ByVal InIntCol As Integer) As Boolean
        ' Holds the success flag returned by whichever P_ObjTrans helper the chosen column calls.
        Dim blnSetCell As Boolean

        ' Every accepting path sets True explicitly, so any path that does not (a failed lookup, a
        ' bad date or number, a blank column 17) returns False.
        P_LeaveCellProc = False       '初期値は"異常終了"

        ' Dispatch is by the column being left; any column not listed is accepted unchanged
        ' through Case Else.
        Select Case InIntCol
            Case 3                                                          '商品コード
                ' Appending "" turns an empty (Nothing) cell into "", so Trim never sees Nothing;
                ' a blank code or "0" both count as "no product" and fall to the reset branch.
                If Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 3).Value & "") <> "" And Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 3).Value & "") <> "0" Then
                    ' Column 6 holds the code stored after the last successful lookup; if column 3
                    ' still equals it, for example both "A100", no lookup is made and the cell is
                    ' accepted.
                    If Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 3).Value & Space(1)) <> Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 6).Value & Space(1)) Then   '前回値と一緒なら商品検索を呼ばない
                        ' Restores the row's normal colour from column 1 first, so a red mark from
                        ' an earlier failure is cleared before retrying.
                        FpSpread1.ActiveSheet.Cells(InIntRow, 3).BackColor = FpSpread1.ActiveSheet.Cells(InIntRow, 1).BackColor
                        ' Mode argument 1 is used here with the code text; the column 4 branch
                        ' passes 2 with the name text instead.
                        blnSetCell = P_ObjTransMfShohin(InIntRow, Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 3).Value & ""), 1)

                        '商品コード翻訳結果判定処理
                        If blnSetCell = False Then
                            ' On failure the cell stays red and active, and EditModeReplace is
                            ' turned on so the user's next typing replaces the rejected entry.
                            FpSpread1.ActiveSheet.Cells(InIntRow, 3).BackColor = System.Drawing.Color.Red
                            '移動
                            FpSpread1.ActiveSheet.SetActiveCell(InIntRow, 3)
                            FpSpread1.EditModeReplace = True
                        Else
                            FpSpread1.ActiveSheet.Cells(InIntRow, 6).Value = Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 3).Value & Space(1))
                            P_LeaveCellProc = True
                        End If
                    Else
                        P_LeaveCellProc = True
                    End If

                Else
                    ' A blank or zero code resets the product fields of the row: code, stored
                    ' code, quantity (11), name (4), stored name (5), column 30 and column 7.
                    FpSpread1.ActiveSheet.Cells(InIntRow, 3).Value = "0"
                    FpSpread1.ActiveSheet.Cells(InIntRow, 6).Value = "0"
                    FpSpread1.ActiveSheet.Cells(InIntRow, 11).Value = "0"
                    FpSpread1.ActiveSheet.Cells(InIntRow, 4).Value = ""
                    FpSpread1.ActiveSheet.Cells(InIntRow, 5).Value = ""
                    FpSpread1.ActiveSheet.Cells(InIntRow, 30).Value = "0"
                    FpSpread1.ActiveSheet.Cells(InIntRow, 7).Value = "0"
                    P_LeaveCellProc = True
                End If


            Case 4                                                        '品名
                ' Column 5 acts as the stored copy of the name; an equal name is accepted without
                ' a lookup.
                If Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 4).Value & "") <> "" Then
                    FpSpread1.ActiveSheet.Cells(InIntRow, 4).BackColor = FpSpread1.ActiveSheet.Cells(InIntRow, 1).BackColor
                    '商品名裏写し発生の場合当処理を行う
                    If Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 4).Value & "") = Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 5).Value & "") Then
                        '前回値と等しい場合処理を行わない
                        P_LeaveCellProc = True
                    Else
                        blnSetCell = P_ObjTransMfShohin(InIntRow, Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 4).Value & ""), 2)

                        '商品詳細L翻訳結果判定処理
                        If blnSetCell = False Then
                            FpSpread1.ActiveSheet.Cells(InIntRow, 4).BackColor = System.Drawing.Color.Red
                            '移動
                            FpSpread1.ActiveSheet.SetActiveCell(InIntRow, 4)
                            FpSpread1.EditModeReplace = True
                        Else
                            FpSpread1.ActiveSheet.Cells(InIntRow, 6).Value = Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 3).Value & Space(1))
                            P_LeaveCellProc = True
                        End If
                    End If

                Else
                    ' An empty name with no stored name means nothing was ever set, so nothing is
                    ' cleared; otherwise the same reset as the empty-code case is applied. Either
                    ' way the cell is accepted.
                    If Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 5).Value & "") = "" Then    '前回値がない場合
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

            Case 16                                                         '仕入先
                ' Supplier code in column 16 follows the same pattern as the product code, with
                ' column 22 as its stored last value and column 28 as a message cell.
                If Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 16).Value & "") <> "" And Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 16).Value & "") <> "0" Then
                    If Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 16).Value & Space(1)) <> Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 22).Value & Space(1)) Then
                        ' The second argument is 0 here and in the column 21 lookup.
                        blnSetCell = P_ObjTransMfCutomer(InIntRow, 0, Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 16).Value & Space(1)))

                        '仕入先翻訳結果判定処理
                        If blnSetCell = False Then
                            ' The failure text goes to column 28 and both the message and the code
                            ' cells turn red, so the user sees why the cursor was sent back.
                            FpSpread1.ActiveSheet.Cells(InIntRow, 28).Value = "仕入先の翻訳に失敗しました。"
                            FpSpread1.ActiveSheet.Cells(InIntRow, 28).BackColor = System.Drawing.Color.Red
                            FpSpread1.ActiveSheet.Cells(InIntRow, 16).BackColor = System.Drawing.Color.Red
                            '移動
                            FpSpread1.ActiveSheet.SetActiveCell(InIntRow, 16)
                            FpSpread1.EditModeReplace = True
                        Else
                            FpSpread1.ActiveSheet.Cells(InIntRow, 22).Value = Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 16).Value & Space(1))
                            P_LeaveCellProc = True
                            ' On success the cursor jumps to column 25 and any earlier failure
                            ' message in column 28 is cleared.
                            FpSpread1.ActiveSheet.SetActiveCell(InIntRow, 25)
                            FpSpread1.ActiveSheet.Cells(InIntRow, 28).Value = ""
                            FpSpread1.ActiveSheet.Cells(InIntRow, 28).BackColor = FpSpread1.ActiveSheet.Cells(InIntRow, 1).BackColor
                        End If
                    Else
                        P_LeaveCellProc = True
                    End If
                Else
                    ' A blank or zero supplier is normalised to "0"; column 22 then receives "0"
                    ' too, since column 16 was just set to it.
                    FpSpread1.ActiveSheet.Cells(InIntRow, 16).Value = "0"
                    FpSpread1.ActiveSheet.Cells(InIntRow, 24).Value = ""
                    FpSpread1.ActiveSheet.Cells(InIntRow, 28).Value = ""
                    FpSpread1.ActiveSheet.SetActiveCell(InIntRow, 27)
                    FpSpread1.ActiveSheet.Cells(InIntRow, 16).BackColor = FpSpread1.ActiveSheet.Cells(InIntRow, 1).BackColor
                    FpSpread1.ActiveSheet.Cells(InIntRow, 28).BackColor = FpSpread1.ActiveSheet.Cells(InIntRow, 1).BackColor
                    FpSpread1.ActiveSheet.Cells(InIntRow, 22).Value = Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 16).Value & Space(1))
                    P_LeaveCellProc = True
                End If

            Case 18
                ' Columns 17 and 18 are checked together against the stored pair in columns 22 and
                ' 23; a lookup is made only when either one differs.
                If Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 17).Value & "") <> "" Then
                    If Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 17).Value & "") = Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 22).Value & "") And _
                      Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 18).Value & "") = Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 23).Value & "") Then
                        P_LeaveCellProc = True
                    Else
                        blnSetCell = P_ObjTransDtOrderMember(InIntRow, Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 17).Value & Space(1)), Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 18).Value & Space(1)))

                        ' A failed lookup here gives no colour or cursor change and just returns
                        ' False.
                        If blnSetCell = False Then
                        Else
                            FpSpread1.ActiveSheet.Cells(InIntRow, 22).Value = Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 17).Value & Space(1))
                            FpSpread1.ActiveSheet.Cells(InIntRow, 23).Value = Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 18).Value & Space(1))
                            P_LeaveCellProc = True
                            FpSpread1.ActiveSheet.SetActiveCell(InIntRow, 25)
                        End If
                    End If
                Else
                    ' A blank column 17 leaves the Select with the result still False.
                    Exit Select
                End If

            Case 21                                                       ''返品先
                ' Column 21 uses the same scheme as column 16, with its own failure message and
                ' cursor moves to column 21 or 27.
                If Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 21).Value & "") <> "" And Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 21).Value & "") <> "0" Then
                    If Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 21).Value & Space(1)) <> Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 22).Value & Space(1)) Then
                        If Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 21).Value & Space(1)) = "0" Then
                            FpSpread1.ActiveSheet.Cells(InIntRow, 24).Value = ""
                            FpSpread1.ActiveSheet.Cells(InIntRow, 28).Value = ""
                            FpSpread1.ActiveSheet.SetActiveCell(InIntRow, 27)
                            FpSpread1.ActiveSheet.Cells(InIntRow, 28).BackColor = FpSpread1.ActiveSheet.Cells(InIntRow, 1).BackColor
                            FpSpread1.ActiveSheet.Cells(InIntRow, 16).BackColor = FpSpread1.ActiveSheet.Cells(InIntRow, 1).BackColor
                            P_LeaveCellProc = True
                        Else
                            blnSetCell = P_ObjTransMfCutomer(InIntRow, 0, Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 21).Value & Space(1)))

                            '客先翻訳結果判定処理
                            If blnSetCell = False Then
                                FpSpread1.ActiveSheet.Cells(InIntRow, 28).Value = "返品先の翻訳に失敗しました。"
                                FpSpread1.ActiveSheet.Cells(InIntRow, 28).BackColor = System.Drawing.Color.Red
                                FpSpread1.ActiveSheet.Cells(InIntRow, 21).BackColor = System.Drawing.Color.Red
                                '移動
                                FpSpread1.ActiveSheet.SetActiveCell(InIntRow, 21)
                            Else
                                FpSpread1.ActiveSheet.SetActiveCell(InIntRow, 27)
                                FpSpread1.ActiveSheet.Cells(InIntRow, 28).Value = ""
                                FpSpread1.ActiveSheet.Cells(InIntRow, 28).BackColor = FpSpread1.ActiveSheet.Cells(InIntRow, 1).BackColor
                                FpSpread1.ActiveSheet.Cells(InIntRow, 21).BackColor = FpSpread1.ActiveSheet.Cells(InIntRow, 1).BackColor
                                FpSpread1.ActiveSheet.Cells(InIntRow, 22).Value = Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 21).Value & Space(1))
                                P_LeaveCellProc = True
                            End If
                        End If
                    Else
                        P_LeaveCellProc = True
                    End If
                Else
                    ' A blank or zero value is stored as "0" in both columns 21 and 22, columns 24
                    ' and 28 are cleared and the cursor moves to column 27.
                    FpSpread1.ActiveSheet.Cells(InIntRow, 21).Value = "0"
                    FpSpread1.ActiveSheet.Cells(InIntRow, 24).Value = ""
                    FpSpread1.ActiveSheet.Cells(InIntRow, 28).Value = ""
                    FpSpread1.ActiveSheet.SetActiveCell(InIntRow, 27)
                    FpSpread1.ActiveSheet.Cells(InIntRow, 16).BackColor = FpSpread1.ActiveSheet.Cells(InIntRow, 1).BackColor
                    FpSpread1.ActiveSheet.Cells(InIntRow, 28).BackColor = FpSpread1.ActiveSheet.Cells(InIntRow, 1).BackColor
                    FpSpread1.ActiveSheet.Cells(InIntRow, 22).Value = Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 21).Value & Space(1))
                    P_LeaveCellProc = True
                End If


            ' The colour is reset first, so a corrected date loses its earlier red mark.
            Case 14                                                      ''入荷日
                ''日付の有効性判定処理
                FpSpread1.ActiveSheet.Cells(InIntRow, 14).BackColor = FpSpread1.ActiveSheet.Cells(InIntRow, 1).BackColor
                ' Space(1) plus Trim gives "" for an empty cell, which IsDate rejects, so an empty
                ' date is marked red and returns False.
                If IsDate(Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 14).Value & Space(1))) = True Then
                    ' A valid date is rewritten through P_DateFormat2 with mode 0, so every
                    ' accepted date in column 14 is stored in that one format.
                    FpSpread1.ActiveSheet.Cells(InIntRow, 14).Value = MjComStringProc.P_DateFormat2(Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 14).Value & Space(1)), 0)
                    P_LeaveCellProc = True
                Else
                    FpSpread1.ActiveSheet.Cells(InIntRow, 14).BackColor = System.Drawing.Color.Red
                End If

            Case 11                                                      ''数量

                FpSpread1.ActiveSheet.Cells(InIntRow, 11).BackColor = FpSpread1.ActiveSheet.Cells(InIntRow, 1).BackColor
                ' A non-numeric quantity is left as typed but red, and no totals are recalculated.
                If Not IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 11).Value & Space(1))) Then
                    FpSpread1.ActiveSheet.Cells(InIntRow, 11).BackColor = System.Drawing.Color.Red
                Else
                    ''入力された数量が数値の場合の処理

                    If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 30).Value & Space(1))) Then
                        ' The pattern starts with #,##0, so 1234 gains a thousands separator; the
                        ' decimal suffix comes from column 30, or from 0 when column 30 is not
                        ' numeric.
                        FpSpread1.ActiveSheet.Cells(InIntRow, 11).Value = MjComStringProc.P_NumFormatVB(Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 11).Value), "#,##0" & MjComStringProc.P_GetNumFormatShosu(Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 30).Value & Space(1))))
                    Else
                        FpSpread1.ActiveSheet.Cells(InIntRow, 11).Value = MjComStringProc.P_NumFormatVB(Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 11).Value), "#,##0" & MjComStringProc.P_GetNumFormatShosu(0))
                    End If
                    P_LeaveCellProc = True
                    ' Recalculation runs after the reformat, so the totals are computed from the
                    ' value as finally stored.
                    Call S_ReCalcTotalPrice(InIntRow)
                End If

            Case 25
                ' Column 25 is only checked as numeric and then drives the same row-total
                ' recalculation; its text is not reformatted.
                FpSpread1.ActiveSheet.Cells(InIntRow, 25).BackColor = FpSpread1.ActiveSheet.Cells(InIntRow, 1).BackColor
                If Not IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 25).Value & Space(1))) Then
                    FpSpread1.ActiveSheet.Cells(InIntRow, 25).BackColor = System.Drawing.Color.Red
                Else
                    Call S_ReCalcTotalPrice(InIntRow)
                    P_LeaveCellProc = True
                End If

            Case Else
                P_LeaveCellProc = True
        End Select

    End Function

#End Region

#Region "イベント処理"

    ''' <summary>
    ''' Enter moves to the next cell through S_SpreadMoveNextCell, which takes the column index
    ''' first and the row index second.
    ''' </summary>
    Private Sub FpSpread1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FpSpread1.KeyDown
        If e.KeyCode = Keys.Enter Then
            S_SpreadMoveNextCell(FpSpread1.ActiveSheet.ActiveColumnIndex, FpSpread1.ActiveSheet.ActiveRowIndex)
        End If
    End Sub

    Private Sub Combo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Combo.KeyDown
        ' Records whether the key that reached the combo was Enter; the DropDown handler reads it.
        bEnterKey = (e.KeyCode = Keys.Enter)
    End Sub
    Private Sub Combo_DropDown(ByVal sender As Object, ByVal e As FarPoint.Win.DropDownEventArgs) Handles Combo.DropDown
        ' A dropdown set off by Enter is cancelled. The flag is then cleared so that a later
        ' dropdown, such as one opened by the mouse, is not blocked.
        e.Cancel = bEnterKey
        bEnterKey = False
    End Sub
#End Region

    ''' <summary>
    ''' Inserts one row at InIntRow and fills columns 0 to 36 with defaults, then puts the cursor in
    ''' the code or name column depending on RbtnIdKey.
    ''' </summary>
    Private Sub S_SpdAddRow(ByVal InIntRow)
        Dim intCnt As Integer


        FpSpread1.ActiveSheet.AddRows(InIntRow, 1)
        For intCnt = 0 To 36
            Select Case intCnt
                ' Columns 0, 2 and 15 are left as AddRows created them.
                Case 0, 2, 15

                ' Code, key and amount columns start as "0", so the blank-or-zero tests in
                ' P_LeaveCellProc treat a new row as empty.
                Case 3, 6, 8, 9, 11 To 13, 16 To 23, 25, 26, 29 To 33
                    Select Case intCnt
                        ' Quantity (11) and column 25 start as "0.00", which passes their
                        ' IsNumeric checks.
                        Case 11, 25
                            FpSpread1.ActiveSheet.Cells(InIntRow, intCnt).Value = "0.00"
                        Case Else
                            FpSpread1.ActiveSheet.Cells(InIntRow, intCnt).Value = "0"
                    End Select

                Case 4
                    FpSpread1.ActiveSheet.Cells(InIntRow, intCnt).Value = ""
                Case Else
                    FpSpread1.ActiveSheet.Cells(InIntRow, intCnt).Value = ""
            End Select
        Next

        ' With RbtnIdKey checked, entry starts at the product code (column 3); otherwise it starts
        ' at the name (column 4).
        If RbtnIdKey.Checked Then
            FpSpread1.ActiveSheet.SetActiveCell(InIntRow, 3)
        Else
            FpSpread1.ActiveSheet.SetActiveCell(InIntRow, 4)
        End If

        ' Focus is given back to the grid so the user can type into the new active cell straight
        ' away.
        FpSpread1.Focus()
    End Sub

End Class
