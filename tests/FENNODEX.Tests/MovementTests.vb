Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' 入出庫入力 (frm_Main): F10 save, F1 read back through the movement list, and the list's CSV export.
''' </summary>
<Collection("FENNODEX forms")>
Public Class MovementTests

    Private Const CnDay As String = "2026/12/14"

    ''' <summary>F5 on a new day, one line, F10: the movement row, the stock and the log are written; a second F10 on the
    ''' same day (F5 reads the day, F2 change) takes the first quantity back out before the new one goes in.</summary>
    <Fact>
    Public Sub F10SavesTheMovementAndTheStock_ASecondSaveOfTheDayReplacesTheFirst()
        Using dlg As New Dialogs(), df As New DataFolder()
            S_SeedMasters(df)
            Dim frm As FENNODEX.frm_Main = P_OpenMain()
            S_Start(frm, CnDay, 4)                                  '4: その他現在庫増
            Assert.Contains("入力 モード", frm.Text)
            S_Line(frm, 0, "101", "5")
            frm.CmdFkey10.PerformClick()
            Application.DoEvents()
            Assert.Contains("1 件、追加 しました。", dlg.Messages)
            frm.Close()

            Assert.Equal(5.0, CDbl(df.Scalar("SELECT ZaikoNow FROM TblDtZaiko WHERE IdKey = 101 AND BlanchNo = 1 AND SokoNo = 1")))
            Assert.Equal(5.0, CDbl(df.Scalar("SELECT IdouSu FROM TblDtZaikoIdou WHERE IdKey = 101 AND NyuShukoDay = '20261214' AND Kubun = 4")))
            Assert.Equal(1L, CLng(df.Scalar("SELECT COUNT(*) FROM TmpZaikoKoshin WHERE IdKey = 101", "ZdataLog.mdb")))

            frm = P_OpenMain()
            S_Start(frm, CnDay, 4)
            Assert.Contains("照会 モード", frm.Text)
            Assert.Equal("101", CStr(frm.FpSpread1.ActiveSheet.Cells(0, 3).Value))
            frm.CmdFkey2.PerformClick()                             'F2 変更（メンテ権限あり）
            frm.FpSpread1.ActiveSheet.Cells(0, 11).Value = "3"
            P_Call(frm, "P_LeaveCellProc", 0, 11)
            frm.CmdFkey10.PerformClick()
            Application.DoEvents()
            Assert.Contains("1 件、更新 しました。", dlg.Messages)
            frm.Close()

            Assert.Equal(3.0, CDbl(df.Scalar("SELECT ZaikoNow FROM TblDtZaiko WHERE IdKey = 101 AND BlanchNo = 1 AND SokoNo = 1")))
            Assert.Equal(1L, CLng(df.Scalar("SELECT COUNT(*) FROM TblDtZaikoIdou WHERE IdKey = 101")))
        End Using
    End Sub

    ''' <summary>Saves the lines on one day (F5, lines, F10) and closes the screen.</summary>
    Private Shared Sub S_SaveDay(ByVal InStrDay As String, ByVal InIntKubun As Integer, ByVal InLines As String(,))
        Dim frm As FENNODEX.frm_Main = P_OpenMain()
        S_Start(frm, InStrDay, InIntKubun)
        For i As Integer = 0 To InLines.GetUpperBound(0)
            S_Line(frm, i, InLines(i, 0), InLines(i, 1))
        Next
        frm.CmdFkey10.PerformClick()
        Application.DoEvents()
        frm.Close()
    End Sub

    ''' <summary>The row of the movement list whose cells hold the product code.</summary>
    Private Shared Function P_ListRowOf(ByVal lst As FENNODEX.ComFrmDtZaikoIdouLine, ByVal InStrCode As String) As Integer
        With lst.FpSpread1.ActiveSheet
            For r As Integer = 0 To .RowCount - 1
                For c As Integer = 0 To .ColumnCount - 1
                    If CStr(.Cells(r, c).Value & "") = InStrCode Then Return r
                Next
            Next
        End With
        Return -1
    End Function

    ''' <summary>F1 opens the movement list; the line chosen there (F5) comes back as the day and kind of the entry
    ''' screen, read again, with the cursor on that line (found by its line number and product code).</summary>
    <Fact>
    Public Sub F1ReadsTheMovementChosenInTheListBackOntoTheEntryScreen()
        Using dlg As New Dialogs(), df As New DataFolder()
            S_SeedMasters(df)
            S_SaveDay(CnDay, 4, {{"101", "5"}, {"102", "1.5"}})

            dlg.OnForm = Sub(f As Form)
                             Dim lst As FENNODEX.ComFrmDtZaikoIdouLine = TryCast(f, FENNODEX.ComFrmDtZaikoIdouLine)
                             If lst Is Nothing Then Return
                             lst.txtNyuShukoDaySta.Text = "2026/12/01"
                             lst.txtNyuShukoDayEnd.Text = "2026/12/31"
                             lst.CmdFkey1.PerformClick()
                             Dim r As Integer = P_ListRowOf(lst, "102")
                             lst.FpSpread1.ActiveSheet.SetActiveCell(r, 0)
                             lst.CmdFkey5.PerformClick()
                         End Sub
            Dim frm As FENNODEX.frm_Main = P_OpenMain()
            frm.CmdFkey1.PerformClick()
            Application.DoEvents()

            Assert.Equal(CnDay, frm.txtNyuShukoDay.Text)
            Assert.Equal(4, FENNODEX.ComMjComboBox.P_GetCodeFrmComboBox9(frm.CmbKubun.Text))
            Assert.Equal(2, frm.FpSpread1.ActiveSheet.RowCount)
            Assert.Equal(1, frm.FpSpread1.ActiveSheet.ActiveRowIndex)
            Assert.Equal("102", CStr(frm.FpSpread1.ActiveSheet.Cells(1, 3).Value))
            frm.Close()
        End Using
    End Sub

    ''' <summary>F7 of the movement list writes the listed rows (tab-separated UTF-16 with a heading line); the
    ''' evaluation version stops after 10 rows with a notice line. F8 shows the listed rows as the movement report.</summary>
    <Fact>
    Public Sub MovementListCsvExportWritesTheListedRows_TenInTheEvaluationVersion_F8PrintsThem()
        Using dlg As New Dialogs(), df As New DataFolder()
            S_SeedMasters(df)
            Dim lines(11, 1) As String
            For i As Integer = 0 To 11
                lines(i, 0) = "101" : lines(i, 1) = CStr(i + 1)
            Next
            S_SaveDay(CnDay, 4, lines)

            Dim StrFile As String = IO.Path.Combine(df.Path, "idou.csv")
            For Each blnDemo As Boolean In {False, True}
                FENNODEX.ComMjVariable.PubBlnDemo = blnDemo
                FENNODEX.ComMjVariable.PubIntCtrl001 = 0
                Dim lst As New FENNODEX.ComFrmDtZaikoIdouLine()
                lst.Show()
                Application.DoEvents()
                lst.txtNyuShukoDaySta.Text = "2026/12/01"
                lst.txtNyuShukoDayEnd.Text = "2026/12/31"
                lst.RbtnSort2Kubun.Checked = True                   '区分優先（全区分の印刷はこの並びで）
                lst.CmdFkey1.PerformClick()
                Assert.Equal(12, lst.FpSpread1.ActiveSheet.RowCount)
                P_Call(lst, "P_PutCsvData", StrFile, 1)
                If blnDemo Then
                    Dim IntPages As Integer = -1
                    dlg.OnForm = Sub(f As Form)
                                     Dim rpt As FENNODEX.ComRptDtZaikoIdouLineFrm = TryCast(f, FENNODEX.ComRptDtZaikoIdouLineFrm)
                                     If rpt Is Nothing Then Return
                                     IntPages = rpt.Viewer1.Document.Pages.Count
                                     rpt.Close()
                                 End Sub
                    lst.CmdFkey8.PerformClick()
                    Assert.True(IntPages > 0, "movement report pages")
                End If
                lst.Close()

                Dim StrLines As String() = IO.File.ReadAllLines(StrFile, Text.Encoding.Unicode)
                If blnDemo Then
                    Assert.Equal(1 + 10 + 1, StrLines.Length)
                    Assert.Contains("評価版", StrLines(11))
                Else
                    Assert.Equal(1 + 12, StrLines.Length)
                End If
                Assert.Contains("エンジンオイル", StrLines(1))
            Next
        End Using
    End Sub

    ''' <summary>F9 on a saved day (F5, F2) clears all lines; F10 then deletes the day's movements and takes their
    ''' quantity back out of the stock. F11 in change mode drops the edits and reads the day again.</summary>
    <Fact>
    Public Sub F9ThenF10DeletesTheDay_F11CancelsAnEdit()
        Using dlg As New Dialogs(), df As New DataFolder()
            S_SeedMasters(df)
            S_SaveDay(CnDay, 4, {{"101", "5"}})

            Dim frm As FENNODEX.frm_Main = P_OpenMain()
            S_Start(frm, CnDay, 4)
            frm.CmdFkey2.PerformClick()
            frm.FpSpread1.ActiveSheet.Cells(0, 11).Value = "9"
            frm.CmdFkey11.PerformClick()                            'F11 中止（確認は「はい」）
            Application.DoEvents()
            Assert.Contains("照会 モード", frm.Text)
            Assert.Equal("5", CStr(frm.FpSpread1.ActiveSheet.Cells(0, 11).Value))

            frm.CmdFkey2.PerformClick()
            frm.CmdFkey9.PerformClick()                             'F9 削除（確認は「はい」）
            Assert.Equal(1, frm.FpSpread1.ActiveSheet.RowCount)
            Assert.Contains(CStr(frm.FpSpread1.ActiveSheet.Cells(0, 3).Value & ""), {"", "0"})      '空の行が 1 行
            frm.CmdFkey10.PerformClick()
            Application.DoEvents()
            Assert.Contains("全件削除しました。", dlg.Messages)
            frm.Close()

            Assert.Equal(0L, CLng(df.Scalar("SELECT COUNT(*) FROM TblDtZaikoIdou")))
            Assert.Equal(0.0, CDbl(df.Scalar("SELECT ZaikoNow FROM TblDtZaiko WHERE IdKey = 101")))
        End Using
    End Sub

    ''' <summary>F10 writes the movement rows and the stock in one transaction: when the stock cannot be written, the
    ''' movement rows are rolled back too and the screen stays in entry mode.</summary>
    <Fact>
    Public Sub F10RollsTheMovementBackWhenTheStockCannotBeWritten()
        Using dlg As New Dialogs(), df As New DataFolder()
            S_SeedMasters(df)
            df.Exec("ALTER TABLE TblDtZaiko RENAME TO TblDtZaikoGone")
            Dim frm As FENNODEX.frm_Main = P_OpenMain()
            S_Start(frm, CnDay, 4)
            S_Line(frm, 0, "101", "5")
            frm.CmdFkey10.PerformClick()
            Application.DoEvents()
            Assert.Contains("入力 モード", frm.Text)
            Assert.Contains("更新エラーが発生しました。 再度更新要求するか中止終了して下さい。", dlg.Messages)
            frm.Close()
            Assert.Equal(0L, CLng(df.Scalar("SELECT COUNT(*) FROM TblDtZaikoIdou")))
        End Using
    End Sub

    ''' <summary>After a kind-3 (返品) save the returned count goes onto each order line; a movement whose order line has
    ''' no member row any more is skipped, and the other lines are still written.</summary>
    <Fact>
    Public Sub OrderLineCountSkipsAMovementWhoseOrderLineIsGone()
        Using dlg As New Dialogs(), df As New DataFolder()
            df.Exec("INSERT INTO TblDtOrderMember (OrderNo, BlcNo, YobiNum1) VALUES (7, 1, 10)")
            Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & FENNODEX.ComMjVariable.PubStrTmpFullName1.Replace("\", "/")), cmd = cn.CreateCommand()
                cn.Open()
                cmd.CommandText = "INSERT INTO TmpTblDtZaikoIdou (Kubun, OrderNo, OrderBlcNo, IdouSu, DataKubun) VALUES (3, 6, 1, 2, 0), (3, 7, 1, 4, 0)"
                cmd.ExecuteNonQuery()
            End Using
            Assert.True(FENNODEX.ComMjZaiko.P_UpdateOrderMemberZaiko())
            Assert.Equal(6.0, CDbl(df.Scalar("SELECT YobiNum1 FROM TblDtOrderMember WHERE OrderNo = 7")))
        End Using
    End Sub

End Class
