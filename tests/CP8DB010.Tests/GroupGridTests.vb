Option Strict Off
Imports System.Windows.Forms
Imports Xunit
Imports CP8DB010

Public Class GroupGridTests

    ''' <summary>Class 2 setting (mode 2, the menu's 品目グループ２設定): a stored name changed in the grid is saved by F1 and shown again.</summary>
    <Fact>
    Public Sub Mode2_ChangedNameIsSavedByF1()
        Using data As New TestData("2")
            data.Exec("INSERT INTO TblMfGrp2 (GrpName, OldName, SortId, DeleteFlg) VALUES ('部品', '部品', 1, '0')")
            Dim frm As New frm_Main
            frm.Show()
            Application.DoEvents()
            Assert.Empty(data.Messages)
            Dim grid As DataGridView = frm.DataGridViewEx1
            Assert.Equal("部品", grid(frm_Main.ObjDataGridViewEx1.TXT_NAME, 0).Value)
            TestData.TypeCell(grid, frm_Main.ObjDataGridViewEx1.TXT_NAME, 0, "用品")
            frm.CmdBtn1.PerformClick()
            Application.DoEvents()
            Assert.Empty(data.Messages)
            Assert.Equal("用品", data.Scalar("SELECT GrpName FROM TblMfGrp2 WHERE DeleteFlg='0'").ToString())
            Assert.Equal("用品", grid(frm_Main.ObjDataGridViewEx1.TXT_NAME, 0).Value)
            frm.Close()
        End Using
    End Sub

End Class
