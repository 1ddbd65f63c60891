' Advances the spread's active cell after an edit, but only in the add or update job mode. From
' the last column (27) it moves to the next row and appends a row first when on the last row. From
' any other column it looks for a later visible, unlocked, non-general cell. If one exists and
' P_LeaveCellProc accepts the current cell, it jumps to a column picked by the current column and
' ObjintNyuShukoKbn, resetting column 28 along the way.
Option Strict On
Imports FarPoint.Win
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model

Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    Private Sub S_SpreadMoveNextCell(ByVal InIntNowCol As Integer, ByVal InIntNowRow As Integer)
        ' In every other job mode the method returns without moving the cell.
        If Not (ObjIntJobMode = C_JOBADO) And Not (ObjIntJobMode = C_JOBUPD) Then
            Exit Sub
        End If
        If InIntNowCol = 27 Then
            ' On the last row a row is added first so that row InIntNowRow + 1 exists before it is
            ' activated.
            If InIntNowRow = FpSpread1.ActiveSheet.RowCount - 1 Then
                S_SpdAddRow(FpSpread1.ActiveSheet.ActiveRowIndex + 1)
            End If
            ' The next row starts at column 3 when RbtnIdKey is checked, otherwise at column 4.
            If RbtnIdKey.Checked Then
                FpSpread1.ActiveSheet.SetActiveCell(InIntNowRow + 1, 3)
            Else
                FpSpread1.ActiveSheet.SetActiveCell(InIntNowRow + 1, 4)
            End If
            FpSpread1.ShowCell(0, 0, InIntNowRow + 1, 0, VerticalPosition.Bottom, HorizontalPosition.Right)
        Else
            ' The scan only checks that an editable cell lies to the right. The jump target comes
            ' from the Select Case on InIntNowCol, not from intCol, and the loop ends at the first
            ' match.
            For intCol As Integer = InIntNowCol + 1 To 27
                If FpSpread1.ActiveSheet.Cells(InIntNowRow, intCol).Column.Visible And Not FpSpread1.ActiveSheet.Cells(InIntNowRow, intCol).Locked Then
                    If TypeOf FpSpread1.ActiveSheet.GetCellType(InIntNowRow, intCol) Is GeneralCellType Then
                        Continue For
                    End If
                    ' When P_LeaveCellProc returns False, the active cell stays where it is.
                    If Not P_LeaveCellProc(InIntNowRow, InIntNowCol) Then
                        Exit Sub
                    End If
                    Select Case InIntNowCol
                        Case 3, 4
                            FpSpread1.ActiveSheet.SetActiveCell(InIntNowRow, 11)
                            ' Column 28 takes column 1's back color; in the other branches its
                            ' value is also cleared.
                            FpSpread1.ActiveSheet.Cells(InIntNowRow, 28).BackColor = FpSpread1.ActiveSheet.Cells(InIntNowRow, 1).BackColor
                        Case 16
                            FpSpread1.ActiveSheet.SetActiveCell(InIntNowRow, 25)
                            FpSpread1.ActiveSheet.Cells(InIntNowRow, 28).Value = ""
                            FpSpread1.ActiveSheet.Cells(InIntNowRow, 28).BackColor = FpSpread1.ActiveSheet.Cells(InIntNowRow, 1).BackColor
                        Case 18
                            FpSpread1.ActiveSheet.SetActiveCell(InIntNowRow, 25)
                            FpSpread1.ActiveSheet.Cells(InIntNowRow, 28).Value = ""
                            FpSpread1.ActiveSheet.Cells(InIntNowRow, 28).BackColor = FpSpread1.ActiveSheet.Cells(InIntNowRow, 1).BackColor
                        Case 11
                            FpSpread1.ActiveSheet.Cells(InIntNowRow, 28).Value = ""
                            FpSpread1.ActiveSheet.Cells(InIntNowRow, 28).BackColor = FpSpread1.ActiveSheet.Cells(InIntNowRow, 1).BackColor
                            ' For example, ObjintNyuShukoKbn 501 moves from column 11 to column
                            ' 21; unlisted values leave the active cell unchanged.
                            Select Case ObjintNyuShukoKbn
                                Case 1
                                    FpSpread1.ActiveSheet.SetActiveCell(InIntNowRow, 16)
                                Case 501, 511
                                    FpSpread1.ActiveSheet.SetActiveCell(InIntNowRow, 21)
                                Case 4, 11, 12, 504, 512
                                    FpSpread1.ActiveSheet.SetActiveCell(InIntNowRow, 27)
                            End Select
                        Case 21, 25
                            FpSpread1.ActiveSheet.SetActiveCell(InIntNowRow, 27)
                            FpSpread1.ActiveSheet.Cells(InIntNowRow, 28).Value = ""
                            FpSpread1.ActiveSheet.Cells(InIntNowRow, 28).BackColor = FpSpread1.ActiveSheet.Cells(InIntNowRow, 1).BackColor
                        ' For these columns no move happens after P_LeaveCellProc runs.
                        Case 14
                        Case 5, 6, 7, 8, 9, 10, 12, 13, 15, 17, 19, 20, 22, 23, 24
                        Case Else
                    End Select
                    Exit For
                End If
            Next
        End If
    End Sub

End Class
