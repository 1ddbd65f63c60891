Option Strict Off
Imports System.Windows.Forms
Imports Xunit
Imports CP8DB002

Public Class MasterGridTests

    ' 列の並び（frm_Main の ObjDataGridViewEx1 の順: 選択, 名称, 数量, 金額, 並び, ID ...）
    Private Const COL_NAME As Integer = 1

    ''' <summary>Staff setting (mode 5, the menu's 担当者): a stored name changed in the grid is saved by F1 (再表示) and shown again.</summary>
    <Fact>
    Public Sub Mode5_ChangedNameIsSavedByF1()
        Using data As New TestData("5")
            data.Exec("INSERT INTO TblMfCarEtc (GrpCd, DtlKey, Name1, Name2, Kingaku, Suryo, YobiTxt, YobiDbl, SORT_ID, DeleteFlg) VALUES (5, 1, '山田', '', 0, 0, '', 0, 1, '0')")
            Dim frm As New frm_Main
            frm.Show()
            Application.DoEvents()
            Assert.Empty(data.Messages)
            Dim grid As DataGridView = frm.DataGridViewEx1
            Assert.Equal("山田", grid(COL_NAME, 0).Value)
            TestData.TypeCell(grid, COL_NAME, 0, "山田太郎")
            frm.CmdBtn1.PerformClick()
            Application.DoEvents()
            Assert.Empty(data.Messages)
            Assert.Equal("山田太郎", data.Scalar("SELECT Name1 FROM TblMfCarEtc WHERE GrpCd=5 AND DtlKey=1 AND DeleteFlg='0'"))
            Assert.Equal("山田太郎", grid(COL_NAME, 0).Value)
            frm.Close()
        End Using
    End Sub

    ''' <summary>A name typed in the last (new) row gets the row's defaults and is added by F1 under the next key.</summary>
    <Fact>
    Public Sub Mode5_NewNameIsAddedByF1()
        Using data As New TestData("5")
            data.Exec("INSERT INTO TblMfCarEtc (GrpCd, DtlKey, Name1, Name2, Kingaku, Suryo, YobiTxt, YobiDbl, SORT_ID, DeleteFlg) VALUES (5, 3, '山田', '', 0, 0, '', 0, 1, '1')")
            Dim frm As New frm_Main
            frm.Show()
            Application.DoEvents()
            Dim grid As DataGridView = frm.DataGridViewEx1
            TestData.TypeCell(grid, COL_NAME, grid.RowCount - 1, "鈴木")
            frm.CmdBtn1.PerformClick()
            Application.DoEvents()
            Assert.Empty(data.Messages)
            Assert.Equal("鈴木", data.Scalar("SELECT Name1 FROM TblMfCarEtc WHERE GrpCd=5 AND DtlKey=4 AND DeleteFlg='0'"))
            frm.Close()
        End Using
    End Sub

    ''' <summary>Blanking a stored name deletes the row softly (DeleteFlg '1'), on closing the form.</summary>
    <Fact>
    Public Sub BlankName_SoftDeletesOnClose()
        Using data As New TestData("9")
            data.Exec("INSERT INTO TblMfCarEtc (GrpCd, DtlKey, Name1, Name2, Kingaku, Suryo, YobiTxt, YobiDbl, SORT_ID, DeleteFlg) VALUES (9, 1, '台', '', 0, 0, '', 0, 1, '0')")
            Dim frm As New frm_Main
            frm.Show()
            Application.DoEvents()
            Dim grid As DataGridView = frm.DataGridViewEx1
            Assert.Equal("台", grid(COL_NAME, 0).Value)
            TestData.TypeCell(grid, COL_NAME, 0, "")
            frm.Close()
            Application.DoEvents()
            Assert.Equal("1", data.Scalar("SELECT DeleteFlg FROM TblMfCarEtc WHERE GrpCd=9 AND DtlKey=1"))
        End Using
    End Sub

    ''' <summary>Antique-register modes (20-22): the fixed codes 1-5 are read-only, later codes stay editable.</summary>
    <Fact>
    Public Sub Mode20_FixedCodesAreReadOnly()
        Using data As New TestData("20")
            For i As Integer = 1 To 6
                data.Exec("INSERT INTO TblMfCarEtc (GrpCd, DtlKey, Name1, Name2, Kingaku, Suryo, YobiTxt, YobiDbl, SORT_ID, DeleteFlg) VALUES (20, " & i & ", '区分" & i & "', '', 0, 0, '', 0, " & i & ", '0')")
            Next
            Dim frm As New frm_Main
            frm.Show()
            Application.DoEvents()
            Dim grid As DataGridView = frm.DataGridViewEx1
            Dim n As Integer = grid.RowCount - 1
            Assert.Equal(6, n)
            For i As Integer = 0 To n - 2
                Assert.True(grid(COL_NAME, i).ReadOnly, "row " & i)
            Next
            Assert.False(grid(COL_NAME, n - 1).ReadOnly)
            frm.Close()
        End Using
    End Sub

End Class
