Option Strict Off
Imports System.Windows.Forms
Imports Xunit
Imports CP8DB002

Public Class MasterGridTests

    ' 列の並び（frm_Main の ObjDataGridViewEx1 の順: 選択, 名称, 数量, 金額, 並び, ID ...）
    Private Const COL_NAME As Integer = 1
    Private Const COL_SORT As Integer = 4
    Private Const C_ROW As String = "INSERT INTO TblMfCarEtc (GrpCd, DtlKey, Name1, Name2, Kingaku, Suryo, YobiTxt, YobiDbl, SORT_ID, DeleteFlg) VALUES "

    ''' <summary>Staff setting (mode 5, the menu's 担当者): a stored name changed in the grid is saved by F1 (再表示) and shown
    ''' again; the F-key buttons lie inside the form (Mono's font autoscale, mended in Shown).</summary>
    <Fact>
    Public Sub Mode5_ChangedNameIsSavedByF1()
        Using data As New TestData("1", "5")
            data.Exec(C_ROW & "(5, 1, '山田', '', 0, 0, '', 0, 1, '0')")
            Dim frm As frm_Main = TestData.ShowMain()
            Assert.Empty(data.Messages)
            Assert.InRange(frm.CmdExit.Right, 0, frm.ClientSize.Width)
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

    ''' <summary>A name typed in the last (new) row gets the row's defaults, is added by F1 under the next key and is listed
    ''' again (on Mono the reload dropped the last row while the current cell stood in the new row).</summary>
    <Fact>
    Public Sub Mode5_NewNameIsAddedByF1()
        Using data As New TestData("1", "5")
            data.Exec(C_ROW & "(5, 3, '山田', '', 0, 0, '', 0, 1, '1')")
            Dim frm As frm_Main = TestData.ShowMain()
            Dim grid As DataGridView = frm.DataGridViewEx1
            TestData.TypeCell(grid, COL_NAME, grid.RowCount - 1, "鈴木")
            frm.CmdBtn1.PerformClick()
            Application.DoEvents()
            Assert.Empty(data.Messages)
            Assert.Equal("鈴木", data.Scalar("SELECT Name1 FROM TblMfCarEtc WHERE GrpCd=5 AND DtlKey=4 AND DeleteFlg='0'"))
            Assert.Equal(2, grid.RowCount)
            Assert.Equal("鈴木", grid(COL_NAME, 0).Value)
            frm.Close()
        End Using
    End Sub

    ''' <summary>Blanking a stored name deletes the row softly (DeleteFlg '1'), on closing the form.</summary>
    <Fact>
    Public Sub BlankName_SoftDeletesOnClose()
        Using data As New TestData("1", "9")
            data.Exec(C_ROW & "(9, 1, '台', '', 0, 0, '', 0, 1, '0')")
            Dim frm As frm_Main = TestData.ShowMain()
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
        Using data As New TestData("1", "20")
            For i As Integer = 1 To 6
                data.Exec(C_ROW & "(20, " & i & ", '区分" & i & "', '', 0, 0, '', 0, " & i & ", '0')")
            Next
            Dim frm As frm_Main = TestData.ShowMain()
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

    ''' <summary>抽出文字: F1 lists only the names containing the search text.</summary>
    <Fact>
    Public Sub SearchText_ListsMatchingNamesOnly()
        Using data As New TestData("1", "8")
            data.Exec(C_ROW & "(8, 1, '品川', '', 0, 0, '', 0, 1, '0'), (8, 2, '練馬', '', 0, 0, '', 0, 2, '0')")
            Dim frm As frm_Main = TestData.ShowMain()
            frm.txtSelString.Text = "練"
            frm.CmdBtn1.PerformClick()
            Application.DoEvents()
            Assert.Equal(2, frm.DataGridViewEx1.RowCount)
            Assert.Equal("練馬", frm.DataGridViewEx1(COL_NAME, 0).Value)
            frm.Close()
        End Using
    End Sub

    ''' <summary>Accessories (mode 6, the menu's 付属品): the wide grid stores a new row's amount and unit cost (単原価, YobiDbl).</summary>
    <Fact>
    Public Sub Mode6_NewAccessoryKeepsUnitCost()
        Using data As New TestData("1", "6")
            Dim frm As frm_Main = TestData.ShowMain()
            Dim grid As DataGridView = frm.DataGridViewEx1
            TestData.TypeCell(grid, COL_NAME, 0, "フロアマット")
            TestData.TypeCell(grid, 3, 0, "20000")      ' 金額
            TestData.TypeCell(grid, 4, 0, "12000")      ' 単原価
            frm.CmdBtn1.PerformClick()
            Application.DoEvents()
            Assert.Empty(data.Messages)
            Assert.Equal("20000/12000", data.Scalar("SELECT CAST(Kingaku AS INTEGER) || '/' || CAST(YobiDbl AS INTEGER) FROM TblMfCarEtc WHERE GrpCd=6 AND Name1='フロアマット'"))
            Assert.Equal("12,000", grid(4, 0).Value)
            frm.Close()
        End Using
    End Sub

    ''' <summary>A sort value that is not a number: closing is refused with a message and nothing is written.</summary>
    <Fact>
    Public Sub NonNumericSort_RefusesCloseAndSavesNothing()
        Using data As New TestData("1", "5")
            data.Exec(C_ROW & "(5, 1, '山田', '', 0, 0, '', 0, 1, '0')")
            Dim frm As frm_Main = TestData.ShowMain()
            TestData.TypeCell(frm.DataGridViewEx1, COL_NAME, 0, "山田花子")
            TestData.TypeCell(frm.DataGridViewEx1, COL_SORT, 0, "abc")
            frm.Close()
            Application.DoEvents()
            Assert.Contains("数値を設定して下さい。", data.Messages)
            Assert.True(frm.Visible)
            Assert.Equal("山田", data.Scalar("SELECT Name1 FROM TblMfCarEtc WHERE GrpCd=5 AND DtlKey=1"))
            TestData.TypeCell(frm.DataGridViewEx1, COL_SORT, 0, "1")
            frm.Close()
        End Using
    End Sub

    ''' <summary>A mode that is not one of the listed ones: the start says so once (引数エラー 3b) and closes.</summary>
    <Fact>
    Public Sub UnlistedMode_ShowsItsArgumentErrorAndCloses()
        Using data As New TestData("1", "99")
            Dim frm As frm_Main = TestData.ShowMain()
            Assert.Equal(New String() {"引数エラー 3b"}, data.Messages.ToArray())
            Assert.False(frm.Visible)
        End Using
    End Sub

End Class
