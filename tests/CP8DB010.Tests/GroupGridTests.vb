Option Strict Off
Imports System.Windows.Forms
Imports Xunit
Imports CP8DB010

Public Class GroupGridTests

    Private Const COL_NAME As Integer = frm_Main.ObjDataGridViewEx1.TXT_NAME
    Private Const COL_SORT As Integer = frm_Main.ObjDataGridViewEx1.NUM_SORT
    Private Const COL_OFF As Integer = frm_Main.ObjDataGridViewEx1.NUM_DELETE
    Private Const C_ROW As String = "INSERT INTO TblMfGrp2 (GrpName, OldName, SortId, DeleteFlg) VALUES "

    ''' <summary>Class 2 setting (mode 2, the menu's 品目グループ２設定): a stored name changed in the grid is saved by F1 and
    ''' shown again; both F-key buttons lie inside the form (Mono's font autoscale, mended in Shown).</summary>
    <Fact>
    Public Sub Mode2_ChangedNameIsSavedByF1()
        Using data As New TestData("2", "")
            data.Exec(C_ROW & "('部品', '部品', 1, '0')")
            Dim frm As frm_Main = TestData.ShowMain()
            Assert.Empty(data.Messages)
            Assert.InRange(frm.CmdExit.Right, 0, frm.ClientSize.Width)
            Dim grid As DataGridView = frm.DataGridViewEx1
            Assert.Equal("部品", grid(COL_NAME, 0).Value)
            TestData.TypeCell(grid, COL_NAME, 0, "用品")
            frm.CmdBtn1.PerformClick()
            Application.DoEvents()
            Assert.Empty(data.Messages)
            Assert.Equal("用品", data.Scalar("SELECT GrpName FROM TblMfGrp2 WHERE DeleteFlg='0'").ToString())
            Assert.Equal("用品", grid(COL_NAME, 0).Value)
            frm.Close()
        End Using
    End Sub

    ''' <summary>A name typed in the new row is added by F1 (sort 0, active) and listed first.</summary>
    <Fact>
    Public Sub NewName_IsAddedByF1()
        Using data As New TestData("2", "")
            data.Exec(C_ROW & "('部品', '部品', 5, '0')")
            Dim frm As frm_Main = TestData.ShowMain()
            Dim grid As DataGridView = frm.DataGridViewEx1
            TestData.TypeCell(grid, COL_NAME, grid.RowCount - 1, "用品")
            frm.CmdBtn1.PerformClick()
            Application.DoEvents()
            Assert.Equal("0/0", data.Scalar("SELECT SortId || '/' || DeleteFlg FROM TblMfGrp2 WHERE GrpName='用品'").ToString())
            Assert.Equal("用品", grid(COL_NAME, 0).Value)
            frm.Close()
        End Using
    End Sub

    ''' <summary>Two names swapped in one save stay two names: each row gets the other's name, not both the same one.</summary>
    <Fact>
    Public Sub SwappedNames_AreSavedByF1()
        Using data As New TestData("2", "")
            data.Exec(C_ROW & "('部品', '部品', 1, '0'), ('用品', '用品', 2, '0')")
            Dim frm As frm_Main = TestData.ShowMain()
            Dim grid As DataGridView = frm.DataGridViewEx1
            TestData.TypeCell(grid, COL_NAME, 0, "用品")
            TestData.TypeCell(grid, COL_NAME, 1, "部品")
            frm.CmdBtn1.PerformClick()
            Application.DoEvents()
            Assert.Empty(data.Messages)
            Assert.Equal("用品/部品", grid(COL_NAME, 0).Value & "/" & grid(COL_NAME, 1).Value)
            Assert.Equal("用品,用品/部品,部品", data.Scalar("SELECT group_concat(GrpName || ',' || OldName, '/') FROM (SELECT * FROM TblMfGrp2 ORDER BY SortId)").ToString())
            frm.Close()
        End Using
    End Sub

    ''' <summary>A new row takes the name a stored row leaves, and a sort by 名称 (a header click) puts the new row first:
    ''' the save adds the one and renames the other.</summary>
    <Fact>
    Public Sub NewRowTakingALeftName_SortedFirst_IsSavedByF1()
        Using data As New TestData("2", "")
            data.Exec(C_ROW & "('CCC', 'CCC', 1, '0')")
            Dim frm As frm_Main = TestData.ShowMain()
            Dim grid As DataGridView = frm.DataGridViewEx1
            TestData.TypeCell(grid, COL_NAME, 0, "DDD")
            TestData.TypeCell(grid, COL_NAME, 1, "CCC")
            grid.Sort(grid.Columns(COL_NAME), System.ComponentModel.ListSortDirection.Ascending)
            frm.CmdBtn1.PerformClick()
            Application.DoEvents()
            Assert.Equal("CCC,CCC/DDD,DDD", data.Scalar("SELECT group_concat(GrpName || ',' || OldName, '/') FROM (SELECT * FROM TblMfGrp2 ORDER BY GrpName)").ToString())
            frm.Close()
        End Using
    End Sub

    ''' <summary>無効 ticked on a row disables it (DeleteFlg '1') when the form closes.</summary>
    <Fact>
    Public Sub DisabledRow_IsSavedOnClose()
        Using data As New TestData("2", "")
            data.Exec(C_ROW & "('部品', '部品', 1, '0')")
            Dim frm As frm_Main = TestData.ShowMain()
            frm.DataGridViewEx1(COL_OFF, 0).Value = True
            frm.Close()
            Application.DoEvents()
            Assert.Equal("1", data.Scalar("SELECT DeleteFlg FROM TblMfGrp2 WHERE GrpName='部品'").ToString())
        End Using
    End Sub

    ''' <summary>The check before saving: a blanked name is put back (names are only disabled, never deleted) and a sort
    ''' above 32767 is cut to 32767; a name given twice refuses the close.</summary>
    <Fact>
    Public Sub DataCheck_RestoresBlankName_ClampsSort_RefusesDuplicates()
        Using data As New TestData("2", "")
            data.Exec(C_ROW & "('部品', '部品', 1, '0'), ('用品', '用品', 2, '0')")
            Dim frm As frm_Main = TestData.ShowMain()
            Dim grid As DataGridView = frm.DataGridViewEx1
            TestData.TypeCell(grid, COL_NAME, 0, "")
            TestData.TypeCell(grid, COL_SORT, 1, "99999")
            frm.CmdBtn1.PerformClick()
            Application.DoEvents()
            Assert.Contains(data.Messages, Function(m) m.StartsWith("名称の削除はできません。"))
            Assert.Equal("部品", grid(COL_NAME, 0).Value)
            Assert.Equal("32767", data.Scalar("SELECT SortId FROM TblMfGrp2 WHERE GrpName='用品'").ToString())
            TestData.TypeCell(grid, COL_NAME, 1, "部品")
            frm.Close()
            Application.DoEvents()
            Assert.Contains(data.Messages, Function(m) m.StartsWith("重複した名称があります。"))
            Assert.True(frm.Visible)
            TestData.TypeCell(grid, COL_NAME, 1, "用品")
            frm.Close()
        End Using
    End Sub

End Class
