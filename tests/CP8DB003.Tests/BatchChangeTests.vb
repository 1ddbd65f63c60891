Option Strict Off
Imports System.Windows.Forms
Imports Xunit
Imports CP8DB003

''' <summary>
''' The first TestData argument decides whether the menu offers F3 車名一括変更: "2" shows it and "1"
''' hides it.
''' </summary>
Public Class BatchChangeTests

    ''' <summary>An approver (argument "2") opens F3 車名一括変更 from the menu; choosing old and new names and 開始 moves the car models.</summary>
    <Fact>
    Public Sub Approver_F3_MovesCarModelsToNewName()
        Using data As New TestData("2", "0")
            data.Exec("INSERT INTO TblMfCarName (CarName, DeleteFlg) VALUES ('旧名', '0'), ('新名', '0')")
            ' Two models sit under the old name, so the move can be checked by count.
            data.Exec("INSERT INTO TblMfCarKind (CarName, KindOfCar, DeleteFlg) VALUES ('旧名', 'A', '0'), ('旧名', 'B', '0')")
            Dim frm As frm_Main = TestData.ShowMain()
            Assert.True(frm.CmdBtn3.Visible)
            ' OnForm receives the next modal form, which is the dialog that F3 opens.
            data.OnForm = Sub(dlg As Form)
                              Dim d As frmShameiBatchChange = CType(dlg, frmShameiBatchChange)
                              d.CmbCarName1.Text = "旧名"
                              d.CmbCarName2.Text = "新名"
                              d.CmdBtn5.PerformClick()
                          End Sub
            frm.CmdBtn3.PerformClick()
            ' TestData's timer records the message box text and clicks its first visible button.
            Assert.Contains("車名を一括変換しました。", data.Messages)
            ' SQLite returns COUNT as a 64-bit integer, so it is compared as Long.
            Assert.Equal(2L, CLng(data.Scalar("SELECT COUNT(*) FROM TblMfCarKind WHERE CarName='新名'")))
            frm.Close()
        End Using
    End Sub

    ''' <summary>F12 中止 of the batch change asks, closes and moves nothing.</summary>
    <Fact>
    Public Sub Approver_F3_CancelChangesNothing()
        Using data As New TestData("2", "0")
            data.Exec("INSERT INTO TblMfCarKind (CarName, KindOfCar, DeleteFlg) VALUES ('旧名', 'A', '0')")
            Dim frm As frm_Main = TestData.ShowMain()
            ' The confirmation is answered with the first visible button, and the dialog then
            ' closes without moving anything.
            data.OnForm = Sub(dlg As Form) CType(dlg, frmShameiBatchChange).CmdExit.PerformClick()
            frm.CmdBtn3.PerformClick()
            Assert.Contains("中止してよろしいですか？", data.Messages)
            Assert.Empty(Application.OpenForms.OfType(Of frmShameiBatchChange)())
            Assert.Equal("旧名", data.Scalar("SELECT CarName FROM TblMfCarKind").ToString())
            frm.Close()
        End Using
    End Sub

    ''' <summary>An input user (argument "1") gets no F3: the button is hidden and F3 opens nothing.</summary>
    <Fact>
    Public Sub InputUser_HasNoBatchChange()
        Using data As New TestData("1", "0")
            Dim frm As frm_Main = TestData.ShowMain()
            Assert.False(frm.CmdBtn3.Visible)
            ' The hidden button is clicked directly to show that this path opens no dialog either.
            frm.CmdBtn3.PerformClick()
            Assert.Empty(Application.OpenForms.OfType(Of frmShameiBatchChange)())
            frm.Close()
        End Using
    End Sub

End Class
