Option Strict Off
Imports Xunit

''' <summary>
''' CTM00020's jobs through its own code: the A4 12-label sheet (frm_Main.P_MakeTmpMfCustomer12, then RptCustomerA4_12)
''' and the postcards (RptCustomerPostCard / RptCustomerPostCardTate), on TmpMfCustomer rows the caller leaves.
''' </summary>
Public Class LabelTests

    ''' <summary>
    ''' The private method is invoked on the default frm_Main instance, which is shared by every
    ''' test that uses it; the return value is the number of sheets made.
    ''' </summary>
    Private Shared Function P_MakeSheets(ByVal InIntStart As Integer) As Integer
        Dim mi = GetType(CTM00020.frm_Main).GetMethod("P_MakeTmpMfCustomer12", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        Return CInt(mi.Invoke(CTM00020.My.MyProject.Forms.frm_Main, New Object() {InIntStart}))
    End Function

    Private Shared Function P_PageText(ByVal InRpt As DataDynamics.ActiveReports.ActiveReport3, ByVal InIntPage As Integer) As String
        Return InRpt.Document.Pages(InIntPage).Text
    End Function

    <Fact>
    Public Sub LabelSheetFromPosition5HasFourBlanksFirst()
        Using df As New DataFolder(3)
            ' Starting at position 5 with 3 customers, one sheet is made: positions 1 to 4 hold 0,
            ' positions 5 to 7 hold customers 1 to 3, and positions 8 to 12 hold 0.
            Assert.Equal(1, P_MakeSheets(5))

            ' Each row is one sheet, with columns CustomerCd01 to CustomerCd12 and matching notes
            ' columns.
            Dim rows = df.TempRows("SELECT * FROM TmpMfCustomer12WithNotes ORDER BY PageID")
            Assert.Equal(1, rows.Count)
            For i As Integer = 1 To 4
                Assert.Equal("0", rows(0)("CustomerCd" & Format(i, "00")))
            Next
            Assert.Equal("1", rows(0)("CustomerCd05"))
            Assert.Equal("備考1", rows(0)("Notes05"))
            Assert.Equal("3", rows(0)("CustomerCd07"))
            Assert.Equal("0", rows(0)("CustomerCd08"))

            Dim rpt As New CTM00020.RptCustomerA4_12
            ' The report reads the sheet rows just written to the temp database.
            rpt.Run(False)
            Assert.Equal(1, rpt.Document.Pages.Count)
            Dim StrText As String = P_PageText(rpt, 0)
            Assert.Contains("顧客1", StrText)
            Assert.Contains("備考1", StrText)
            Assert.Contains("顧客3", StrText)
        End Using
    End Sub

    <Fact>
    Public Sub LabelSheetsArePaddedToWholeSheetsOf12()
        Using df As New DataFolder(13)
            '開始 1, 13 件 -> 2 シート（2 枚目は 1 件 + 空白 11 面）
            Assert.Equal(2, P_MakeSheets(1))
            Dim rows = df.TempRows("SELECT * FROM TmpMfCustomer12WithNotes ORDER BY PageID")
            Assert.Equal(2, rows.Count)
            Assert.Equal("12", rows(0)("CustomerCd12"))
            Assert.Equal("13", rows(1)("CustomerCd01"))
            Assert.Equal("0", rows(1)("CustomerCd12"))

            '呼出側のデータが無ければシートは作らない
            df.TempRows("DELETE FROM TmpMfCustomer")
            ' With no caller rows, the count is 0.
            Assert.Equal(0, P_MakeSheets(1))
        End Using
    End Sub

    <Fact>
    Public Sub HorizontalPostcardHasOnePagePerCustomer()
        Using df As New DataFolder(2)
            Dim rpt As New CTM00020.RptCustomerPostCard
            rpt.Run(False)
            ' There is one page per TmpMfCustomer row, so page index 1 belongs to customer 2 and
            ' holds that customer's address.
            Assert.Equal(2, rpt.Document.Pages.Count)
            Assert.Contains("東京都千代田区千代田2-1", P_PageText(rpt, 1))
            Assert.Equal(System.Drawing.Printing.PaperKind.JapanesePostcard, rpt.PageSettings.PaperKind)
        End Using
    End Sub

    <Fact>
    Public Sub VerticalPostcardHasOnePagePerCustomer()
        Using df As New DataFolder(2)
            Dim rpt As New CTM00020.RptCustomerPostCardTate
            rpt.Run(False)
            Assert.Equal(2, rpt.Document.Pages.Count)
            ' Only a single character of the name is checked on the vertical card.
            Assert.Contains("顧", P_PageText(rpt, 0))
        End Using
    End Sub

    ''' <summary>
    ''' frm_Main を起動し（Load: 引数と画面の DPI 係数。試験のコマンド行にはタブが無いので、引数 1 = A4 12面, 期限日付,
    ''' 製品区分 4 はここで置いた値を使う）、余白変更で開く余白設定（ComFrmSetMargine, 帳票 301）に上余白 10 mm を入れて
    ''' 閉じると、作り直したラベルのシートはその余白で出る。Load はプログラムのフォルダ（試験では実行器のフォルダ）の
    ''' TEMP\TempDat1.mdb を読み、余白設定は margine.ini をそこに書く。
    ''' </summary>
    <Fact>
    Public Sub MarginButton_OpensTheMarginDialog_AndTheLabelSheetTakesTheMargin()
        Using df As New DataFolder(1)
            CTM00020.ComMjVariable.PubStrCtrl001 = "1"
            CTM00020.ComMjVariable.PubStrCtrl002 = "2099/12/31"
            CTM00020.ComMjVariable.PubStrCtrl003 = "4"
            ' This call recomputes PubStrTmpFullName1 from the program's folder, replacing the
            ' path that DataFolder set.
            CTM00020.ComMjVariable.S_InitializeGlobalGetOtherPath()
            ' Backslashes are turned into '/' so the directory and copy calls below treat them as
            ' folder separators.
            Dim StrTemp As String = CTM00020.ComMjVariable.PubStrTmpFullName1.Replace("\", "/")
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(StrTemp))
            ' True overwrites any copy that an earlier test left in the runner's folder.
            IO.File.Copy(IO.Path.Combine(df.Path, "TEMP", "TempDat1.mdb"), StrTemp, True)
            ' This is the same default instance that P_MakeSheets uses.
            Dim frm As CTM00020.frm_Main = CTM00020.My.MyProject.Forms.frm_Main
            frm.Show()
            Dim SizDialog As Drawing.Size
            ' The queued code runs when the margin dialog's modal loop pumps messages after
            ' Button1 opens it; First throws if the dialog is not open.
            frm.BeginInvoke(New Windows.Forms.MethodInvoker(
                Sub()
                    Dim dlg As CTM00020.ComFrmSetMargine = Windows.Forms.Application.OpenForms.OfType(Of CTM00020.ComFrmSetMargine)().First()
                    SizDialog = dlg.Size
                    ' Cell (0, 1) receives the top margin of 10 mm before the dialog is closed.
                    dlg.FpSpread1.ActiveSheet.Cells(0, 1).Value = 10
                    dlg.CmdExit.PerformClick()
                End Sub))
            ' PerformClick returns only after the modal dialog has closed, so SizDialog has been
            ' set by then.
            frm.Button1.PerformClick()
            ' The ranges check that the dialog opened at a usable size rather than collapsed.
            Assert.InRange(SizDialog.Width, 700, 2000)
            Assert.InRange(SizDialog.Height, 400, 2000)
            '作り直したシートの最初のラベルは上余白 10 mm（0.3937 インチ）から
            Dim ItmTop = frm.Viewer1.Document.Pages(0).Items.Where(Function(it) it.Kind = "Text").OrderBy(Function(it) it.Y).First()
            Assert.Equal(0.3937, ItmTop.Y, 3)
            Assert.Contains("顧客1", ItmTop.Text)
            frm.Hide()
        End Using
    End Sub

    ''' <summary>
    ''' 呼出側のデータが無いまま A4 12面（引数 1）を開くと、シートは作られないが、プレビュー・余白変更ボタンは戻り
    ''' 「処理中です。」は消える（画面が「処理中」のまま止まらない）。
    ''' </summary>
    <Fact>
    Public Sub LabelScreenWithNoCustomersShowsItsPreviewAndMarginButton()
        ' DataFolder(0) leaves TmpMfCustomer empty.
        Using df As New DataFolder(0)
            CTM00020.ComMjVariable.PubStrCtrl001 = "1"
            CTM00020.ComMjVariable.PubStrCtrl002 = "2099/12/31"
            CTM00020.ComMjVariable.PubStrCtrl003 = "4"
            CTM00020.ComMjVariable.S_InitializeGlobalGetOtherPath()
            Dim StrTemp As String = CTM00020.ComMjVariable.PubStrTmpFullName1.Replace("\", "/")
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(StrTemp))
            IO.File.Copy(IO.Path.Combine(df.Path, "TEMP", "TempDat1.mdb"), StrTemp, True)
            ' This test uses a new instance rather than the default one.
            Dim frm As New CTM00020.frm_Main
            frm.Show()
            Assert.True(frm.Viewer1.Visible)
            Assert.True(frm.Button1.Visible)
            ' An empty lblInfo means the processing text was cleared.
            Assert.Equal("", frm.lblInfo.Text)
            frm.Hide()
        End Using
    End Sub

End Class
