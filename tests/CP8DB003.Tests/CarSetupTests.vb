Option Strict Off
Imports System.Windows.Forms
Imports Xunit
Imports CP8DB003

''' <summary>F1 車名設定 and F2 車種設定 of the menu (the car-name and car-model screens, compiled from 034_HAN00010).</summary>
Public Class CarSetupTests

    ' 車名画面の列（ComFrmShameiLine.ObjSpd: 選択, 車名, 並び ...）と車種画面の列（ComFrmShashuLine.ObjSpd: 選択, 車名, 車種 ...）
    Private Const COL_CARNAME As Integer = 1
    Private Const COL_KIND As Integer = 2

    Private Shared Function P_Menu(ByVal data As TestData) As frm_Main
        data.Exec("INSERT INTO TblMfCarName (CarName, CarNameOld, SortId, DeleteFlg) VALUES ('トヨタ', 'トヨタ', 1, '0')")
        Dim frm As frm_Main = TestData.ShowMain()
        Return frm
    End Function

    ''' <summary>F1: a name typed in the spare last row is added on F12 under a new key; the screen is sized by the DPI
    ''' factor the menu sets (it stood at 0 before) and shows its F12 button.</summary>
    <Fact>
    Public Sub F1_AddsCarName()
        Using data As New TestData("2", "0")
            Dim frm As frm_Main = P_Menu(data)
            Dim blnFkeyInside As Boolean
            data.OnForm = Sub(dlg As Form)
                              Dim d As ComFrmShameiLine = CType(dlg, ComFrmShameiLine)
                              blnFkeyInside = d.CmdExit.Bottom <= d.ClientSize.Height AndAlso d.CmdExit.Right <= d.ClientSize.Width
                              Dim sh = d.FpSpread1.ActiveSheet
                              sh.Cells(sh.RowCount - 1, COL_CARNAME).Value = "ホンダ"
                              d.CmdExit.PerformClick()
                          End Sub
            frm.CmdBtn1.PerformClick()
            Assert.True(blnFkeyInside)
            Assert.Empty(data.Messages)
            Assert.Equal("0", data.Scalar("SELECT DeleteFlg FROM TblMfCarName WHERE CarName='ホンダ' AND CarNameKey IS NOT NULL").ToString())
            frm.Close()
        End Using
    End Sub

    ''' <summary>F1: a car name that still has car models cannot be deleted: the name comes back with a message and the row stays.</summary>
    <Fact>
    Public Sub F1_CarNameWithModelsIsKept()
        Using data As New TestData("2", "0")
            Dim frm As frm_Main = P_Menu(data)
            data.Exec("INSERT INTO TblMfCarKind (CarName, KindOfCar, KatashikiNo, RuibetsuNo, SortId, DeleteFlg) VALUES ('トヨタ', 'カローラ', '000000', '999999', 1, '0')")
            data.OnForm = Sub(dlg As Form)
                              Dim d As ComFrmShameiLine = CType(dlg, ComFrmShameiLine)
                              d.FpSpread1.ActiveSheet.Cells(0, COL_CARNAME).Value = ""
                              d.CmdExit.PerformClick()        ' refused: the name is put back
                              d.CmdExit.PerformClick()
                          End Sub
            frm.CmdBtn1.PerformClick()
            Assert.Contains(data.Messages, Function(m) m.Contains("関連付けられた車種データを別の車名データに関連付けてから削除して下さい。"))
            Assert.Equal("0", data.Scalar("SELECT DeleteFlg FROM TblMfCarName WHERE CarName='トヨタ'").ToString())
            frm.Close()
        End Using
    End Sub

    ''' <summary>F2: a car model typed in the spare last row and given its car name through the 車名 cell's list (the cell's
    ''' editor, which ended the program) is added on F12 as a model of its own (KatashikiNo 000000 / RuibetsuNo 999999).</summary>
    <Fact>
    Public Sub F2_AddsCarModel()
        Using data As New TestData("2", "0")
            Dim frm As frm_Main = P_Menu(data)
            data.Exec("INSERT INTO TblMfCarName (CarName, CarNameOld, SortId, DeleteFlg) VALUES ('ホンダ', 'ホンダ', 2, '0')")
            data.Exec("INSERT INTO TblMfCarKind (CarName, KindOfCar, KatashikiNo, RuibetsuNo, SortId, DeleteFlg) VALUES ('トヨタ', 'カローラ', '000000', '999999', 1, '0')")
            data.OnForm = Sub(dlg As Form)
                              Dim d As ComFrmShashuLine = CType(dlg, ComFrmShashuLine)
                              Dim sh = d.FpSpread1.ActiveSheet
                              sh.Cells(sh.RowCount - 1, COL_KIND).Value = "プリウス"
                              sh.SetActiveCell(sh.RowCount - 1, COL_CARNAME)
                              d.FpSpread1.EditMode = True         ' the cell's list, as a click on the cell opens it
                              CType(d.FpSpread1.EditingControl, ComboBox).SelectedItem = "ホンダ"
                              d.FpSpread1.EditMode = False
                              d.CmdExit.PerformClick()
                          End Sub
            frm.CmdBtn2.PerformClick()
            Assert.Equal("ホンダ/000000/999999/0", data.Scalar("SELECT CarName || '/' || KatashikiNo || '/' || RuibetsuNo || '/' || DeleteFlg FROM TblMfCarKind WHERE KindOfCar='プリウス' AND KindOfCarKey IS NOT NULL").ToString())
            frm.Close()
        End Using
    End Sub

    ''' <summary>F2: after switching to a car name that has no models yet, the screen keeps its spare row, and a model typed
    ''' there is added under that name on F12.</summary>
    <Fact>
    Public Sub F2_AddsAModelAfterSwitchingToACarNameWithoutModels()
        Using data As New TestData("2", "0")
            Dim frm As frm_Main = P_Menu(data)
            data.Exec("INSERT INTO TblMfCarName (CarName, CarNameOld, SortId, DeleteFlg) VALUES ('ホンダ', 'ホンダ', 2, '0')")
            data.Exec("INSERT INTO TblMfCarKind (CarName, KindOfCar, KatashikiNo, RuibetsuNo, SortId, DeleteFlg) VALUES ('トヨタ', 'カローラ', '000000', '999999', 1, '0')")
            data.OnForm = Sub(dlg As Form)
                              Dim d As ComFrmShashuLine = CType(dlg, ComFrmShashuLine)
                              d.CmbCarName.SelectedIndex = d.CmbCarName.FindStringExact("ホンダ")
                              Dim sh = d.FpSpread1.ActiveSheet
                              If sh.RowCount > 0 Then sh.Cells(sh.RowCount - 1, COL_KIND).Value = "フィット"     ' with no spare row nothing can be typed
                              d.CmdExit.PerformClick()
                          End Sub
            frm.CmdBtn2.PerformClick()
            Assert.Equal("ホンダ/0", Convert.ToString(data.Scalar("SELECT CarName || '/' || DeleteFlg FROM TblMfCarKind WHERE KindOfCar='フィット'")))
            frm.Close()
        End Using
    End Sub

End Class
