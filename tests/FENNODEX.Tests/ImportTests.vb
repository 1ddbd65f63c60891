Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' テキスト在庫移動データ取込 (frm_InPutFile), started as the main menu's import button starts FENNODEX (mode 2).
''' </summary>
<Collection("FENNODEX forms")>
Public Class ImportTests

    ''' <summary>The grid rows P_ReadFile made from a file (kind, date, code, name, quantity, notes, check result).</summary>
    Private Shared Function P_Read(ByVal imp As FENNODEX.frm_InPutFile, ByVal InStrFile As String) As List(Of String)
        P_Call(imp, "P_ReadFile", InStrFile, IO.File.OpenRead(InStrFile))
        Dim rows As New List(Of String)
        With imp.FpSpread1.ActiveSheet
            For r As Integer = 0 To .RowCount - 1
                rows.Add(String.Join("|", Enumerable.Range(0, 9).Select(Function(c) CStr(.Cells(r, c).Value & ""))))
            Next
        End With
        Return rows
    End Function

    ''' <summary>The same movements saved as Shift-JIS and as UTF-8 (with BOM) are read into the same rows (the
    ''' encoding is detected from the bytes); F10 then writes them as movements and moves the stock.</summary>
    <Fact>
    Public Sub ShiftJisAndUtf8FilesGiveTheSameRows_F10ImportsThem()
        Using dlg As New Dialogs(), df As New DataFolder()
            S_SeedMasters(df)
            Dim StrText As String = "4" & vbTab & "2026/12/14" & vbTab & "101" & vbTab & "2" & vbTab & "棚卸調整" & vbCrLf &
                                    "512" & vbTab & "2026/12/14" & vbTab & "102" & vbTab & "1.25" & vbTab & "破損・廃棄" & vbCrLf &
                                    "99" & vbTab & "2026/12/14" & vbTab & "101" & vbTab & "1" & vbTab & "対象外" & vbCrLf
            Dim StrSjis As String = IO.Path.Combine(df.Path, "sjis.txt")
            Dim StrUtf8 As String = IO.Path.Combine(df.Path, "utf8.txt")
            IO.File.WriteAllText(StrSjis, StrText, Text.Encoding.GetEncoding("shift_jis"))
            IO.File.WriteAllText(StrUtf8, StrText, New Text.UTF8Encoding(True))

            Dim RowsSjis As List(Of String) = Nothing
            Dim RowsUtf8 As List(Of String) = Nothing
            Dim IntYuko As Integer
            dlg.OnForm = Sub(f As Form)
                             Dim imp As FENNODEX.frm_InPutFile = TryCast(f, FENNODEX.frm_InPutFile)
                             If imp Is Nothing Then Return
                             RowsSjis = P_Read(imp, StrSjis)
                             RowsUtf8 = P_Read(imp, StrUtf8)
                             P_Call(imp, "S_DataCheck")
                             IntYuko = imp.FpSpread1.ActiveSheet.RowCount
                             imp.CmdFkey10.PerformClick()           'F10 開始（確認は「はい」）
                         End Sub
            FENNODEX.ComMjVariable.PubStrCtrl003 = "2"              '取込モード（メインメニュー Btn7_11S）
            Dim frm As New FENNODEX.frm_Main()
            frm.Show()
            Application.DoEvents()

            Assert.Empty(dlg.Errors)
            Assert.Equal(3, RowsSjis.Count)
            Assert.Equal(RowsSjis, RowsUtf8)
            Assert.Contains("棚卸調整", RowsUtf8(0))
            Assert.Contains("破損・廃棄", RowsUtf8(1))
            Assert.StartsWith("0|", RowsUtf8(0))                    '取込可
            Assert.StartsWith("1|", RowsUtf8(2))                    '入出庫区分が対象外
            Assert.True(frm.IsDisposed)                             '取込画面を閉じると終了

            Assert.Equal(2L, CLng(df.Scalar("SELECT COUNT(*) FROM TblDtZaikoIdou")))
            Assert.Equal(2.0, CDbl(df.Scalar("SELECT ZaikoNow FROM TblDtZaiko WHERE IdKey = 101")))
            Assert.Equal(-1.25, CDbl(df.Scalar("SELECT ZaikoFuryoSu FROM TblDtZaiko WHERE IdKey = 102")))
        End Using
    End Sub

    ''' <summary>A file whose lines end with a line feed only is read line by line, as one with CR LF.</summary>
    <Fact>
    Public Sub LineFeedOnlyFileGivesOneRowPerLine()
        Using dlg As New Dialogs(), df As New DataFolder()
            S_SeedMasters(df)
            Dim StrFile As String = IO.Path.Combine(df.Path, "lf.txt")
            IO.File.WriteAllText(StrFile, "4" & vbTab & "2026/12/14" & vbTab & "101" & vbTab & "2" & vbTab & "a" & vbLf &
                                          "4" & vbTab & "2026/12/14" & vbTab & "102" & vbTab & "1" & vbTab & "b" & vbLf, New Text.UTF8Encoding(True))
            Dim imp As New FENNODEX.frm_InPutFile()
            Dim Rows As List(Of String) = P_Read(imp, StrFile)
            imp.Dispose()
            Assert.Equal(2, Rows.Count)
            Assert.StartsWith("0|", Rows(1))
        End Using
    End Sub

    ''' <summary>A plain ASCII file (no byte-order mark) is read as the text it holds, not as UTF-16.</summary>
    <Fact>
    Public Sub PlainAsciiFileGivesItsRow()
        Using dlg As New Dialogs(), df As New DataFolder()
            S_SeedMasters(df)
            Dim StrFile As String = IO.Path.Combine(df.Path, "ascii.txt")
            IO.File.WriteAllText(StrFile, "12" & vbTab & "2026/12/14" & vbTab & "101" & vbTab & "1" & vbTab & "ok" & vbCrLf, Text.Encoding.ASCII)
            Dim imp As New FENNODEX.frm_InPutFile()
            Dim Rows As List(Of String) = P_Read(imp, StrFile)
            imp.Dispose()
            Assert.Equal(1, Rows.Count)
            Assert.StartsWith("0|", Rows(0))
        End Using
    End Sub

    ''' <summary>F10 numbers the lines of each day in date order, also when the file's last line has the earliest
    ''' date: the two lines of 12/14 get line numbers 1 and 2.</summary>
    <Fact>
    Public Sub F10NumbersTheLinesOfADayOnceAlsoWhenTheLastLineIsEarlier()
        Using dlg As New Dialogs(), df As New DataFolder()
            S_SeedMasters(df)
            Dim StrFile As String = IO.Path.Combine(df.Path, "order.txt")
            IO.File.WriteAllText(StrFile, "4" & vbTab & "2026/12/14" & vbTab & "101" & vbTab & "1" & vbTab & "a" & vbCrLf &
                                          "4" & vbTab & "2026/12/15" & vbTab & "101" & vbTab & "1" & vbTab & "b" & vbCrLf &
                                          "4" & vbTab & "2026/12/14" & vbTab & "102" & vbTab & "1" & vbTab & "c" & vbCrLf, New Text.UTF8Encoding(True))
            dlg.OnForm = Sub(f As Form)
                             Dim imp As FENNODEX.frm_InPutFile = TryCast(f, FENNODEX.frm_InPutFile)
                             If imp Is Nothing Then Return
                             P_Read(imp, StrFile)
                             P_Call(imp, "S_DataCheck")
                             imp.CmdFkey10.PerformClick()           'F10 開始（確認は「はい」）
                         End Sub
            FENNODEX.ComMjVariable.PubStrCtrl003 = "2"              '取込モード
            Dim frm As New FENNODEX.frm_Main()
            frm.Show()
            Application.DoEvents()
            Assert.Empty(dlg.Errors)
            Assert.Equal(2L, CLng(df.Scalar("SELECT COUNT(DISTINCT BlcNo) FROM TblDtZaikoIdou WHERE NyuShukoDay = '20261214'")))
        End Using
    End Sub

End Class
