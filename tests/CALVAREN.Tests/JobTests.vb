Option Strict Off
Imports System.Windows.Forms
Imports CALVAREN
Imports Xunit

''' <summary>
''' Each test builds its own Billing data with the start value "4", drives frm_Pre through the
''' function-key handler by reflection, and reacts to the forms that open through b.OnForm.
''' </summary>
Public Class JobTests

    ''' <summary>frm_Pre as its Load leaves it for a CarPrint8DB start (line field 9 = "4"): main table, close-history key, dates.</summary>
    Private Shared Function P_PreForm() As frm_Pre
        ' This is the My.Forms default instance, so the tests reach the same frm_Pre that the
        ' program's own code would reach, until it is closed.
        Dim f As frm_Pre = Global.CALVAREN.My.MyProject.Forms.frm_Pre
        'Load は起動引数 (テストでは xunit の引数) と EXE の横の TempDat1 を読む: Billing が同じ値を入れてあるので外して表示する
        Dim miLoad As Reflection.MethodInfo = GetType(frm_Pre).GetMethod("frm_Pre_Load", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        ' The handler must be removed before Show, because Show raises Load. CreateDelegate with
        ' the same instance and method builds an equal delegate, so RemoveEventHandler finds it
        ' and takes it off.
        f.GetType().GetEvent("Load").RemoveEventHandler(f, [Delegate].CreateDelegate(GetType(EventHandler), f, miLoad))
        f.Show()
        ' These two values stand in for what the skipped Load would have set. They have to be in
        ' place before the dates are filled in below.
        f.PubObjStrTargetMainTable = "TblDtOrderMain"
        f.PubObjIntTblMfCommonGrpKey = 10001
        Billing.Invoke(f, "S_SetDateText")
        ' ReDim without Preserve leaves these shared tables with one empty slot. This way values
        ' from a previous test in the same process don't carry over.
        ReDim ComMjVariable.PubStrArgTable1(0)
        ReDim ComMjVariable.PubStrArgTable2(0)
        Return f
    End Function

    ''' <summary>F5 新印刷 then, in frm_Main, 「印刷後締処理」 and F10 (the close the first test checks).</summary>
    Private Shared Sub S_Close(ByVal b As Billing, ByVal f As frm_Pre)
        ' The handler is installed before F5 because frm_Main opens from inside the F5 handler,
        ' and the test can only reach it through OnForm.
        b.OnForm = Sub(frm As Form)
                       If TypeOf frm Is frm_Main Then
                           Dim m As frm_Main = CType(frm, frm_Main)
                           m.RbtnShime1.Checked = True
                           m.CmdFkey10.PerformClick()
                           ' F10 may already have closed frm_Main. If not, it is re-enabled and
                           ' closed so that the F5 handler in frm_Pre can return.
                           If Not m.IsDisposed Then m.Enabled = True : m.Close()
                       End If
                   End Sub
        ' The shared key handler receives the button as its sender, so passing CmdFkey5 selects
        ' the F5 path.
        Billing.Invoke(f, "CmdFkey_Click", f.CmdFkey5, EventArgs.Empty)
        ' The handler is cleared so that no later form in the test is handled by this close.
        b.OnForm = Nothing
    End Sub

    ''' <summary>
    ''' InIntDay must exist in last month. The tests use 10 and 20, which are valid in every month.
    ''' </summary>
    Private Shared Function P_LastMonth(ByVal InIntDay As Integer) As String
        Dim d As Date = Date.Today.AddMonths(-1)
        Return New Date(d.Year, d.Month, InIntDay).ToString("yyyy/MM/dd")
    End Function

    <Fact>
    Public Sub F10_Close_WritesReceivable_MarksOrderBilled_KeepsPrintedBill()
        Using b As New Billing("4")
            ' A sale of 11000 dated the 10th of last month falls inside the period that ends on
            ' the closing date shown.
            b.AddCustomerAndSale(1, 1, P_LastMonth(10), 11000)
            Dim f As frm_Pre = P_PreForm()
            ' With no close recorded yet, the next closing date is the end of last month. For
            ' example, on the 15th, Today.AddDays(-15) lands on the previous month's last day.
            Assert.Equal(Date.Today.AddDays(-Date.Today.Day).ToString("yyyy/MM/dd"), f.lblDateNext.Text)
            '請求書出力画面: 「印刷後締処理」を選んで F10
            S_Close(b, f)

            ' The collected errors become the failure text, so a failing run shows what went
            ' wrong.
            Assert.True(b.Errors.Count = 0, String.Join(vbLf, b.Errors))
            Assert.Contains("請求締処理を完了しました。" & vbCrLf & "前画面に戻ります。", b.Messages)
            Assert.True(f.PubObjBlnMeinFormShimeShori)
            '売掛: 今回請求額 11000 の得意先 1 の行
            Assert.Equal(11000.0, CDbl(b.Scalar("SELECT KonkaiSeikyuKin FROM TblDtUrikakeDataCP8 WHERE CustomerCd=1")))
            '受注: 請求書印刷日と請求締日が入る
            Assert.Equal(Date.Today.ToString("yyyy/MM/dd"), b.Scalar("SELECT DatePrintSeikyusho FROM TblDtOrderMain WHERE OrderNo=1").ToString())
            ' The closing date is stored as yyyyMMdd without separators, unlike
            ' DatePrintSeikyusho.
            Assert.Equal(Date.Today.AddDays(-Date.Today.Day).ToString("yyyyMMdd"), b.Scalar("SELECT BillYYYYMMDD FROM TblDtOrderMain WHERE OrderNo=1").ToString())
            '印刷済請求書 (PrtData.mdb)
            Assert.Equal(1, CInt(b.PrtScalar("SELECT COUNT(*) FROM DtPrintedUrikakeHanMain")))
            '締処理履歴: 次の締対象は翌月末
            Assert.Equal(Date.Today.AddDays(-Date.Today.Day).ToString("yyyy/MM/dd"), f.lblDateBefore.Text)
            ' Closing the shown default instance disposes it, so the next P_PreForm call gets a
            ' fresh frm_Pre.
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub F5_AfterAClose_ClosesTheNextDateNotTheOneClosedBefore()
        Using b As New Billing("4")
            ' d is two months back. Customer 1's sale falls in that month and customer 2's falls
            ' in last month.
            Dim d As Date = Date.Today.AddMonths(-2)
            b.AddCustomerAndSale(1, 1, New Date(d.Year, d.Month, 10).ToString("yyyy/MM/dd"), 11000)
            b.AddCustomerAndSale(2, 2, P_LastMonth(10), 22000)
            Dim f As frm_Pre = P_PreForm()
            '先々月末を締める (F3 で選んだ日付)、次に表示される先月末をもう一度 F5 → F10 で締める
            f.lblDateNext.Text = New Date(d.Year, d.Month, 1).AddMonths(1).AddDays(-1).ToString("yyyy/MM/dd")
            S_Close(b, f)
            ' After the first close, the next date moves forward to the end of last month instead
            ' of staying on the date just closed.
            Assert.Equal(Date.Today.AddDays(-Date.Today.Day).ToString("yyyy/MM/dd"), f.lblDateNext.Text)
            S_Close(b, f)
            Assert.True(b.Errors.Count = 0, String.Join(vbLf, b.Errors))
            ' Order 2 carries last month's end, which shows that the second F5 closed the new
            ' date.
            Assert.Equal(Date.Today.AddDays(-Date.Today.Day).ToString("yyyyMMdd"), b.Scalar("SELECT BillYYYYMMDD FROM TblDtOrderMain WHERE OrderNo=2").ToString())
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub F5_PrintOnly_BuildsBillButLeavesOrderUnbilled()
        Using b As New Billing("4")
            b.AddCustomerAndSale(1, 1, P_LastMonth(10), 11000)
            Dim f As frm_Pre = P_PreForm()
            ' The -1 sentinel makes the assert fail if the handler never ran.
            Dim IntBills As Integer = -1
            b.OnForm = Sub(frm As Form)
                           If TypeOf frm Is frm_Main Then
                               CType(frm, frm_Main).CmdFkey5.PerformClick()      '締処理をしない (初期値) で F5:印刷
                               ' The temp rows are counted while frm_Main is still open, before
                               ' Close.
                               IntBills = ComMjOLE.P_GetRecCountTemp1("TmpRptHANA4WPMain", "WHERE(IkkatsuSeikyu <> 0) ")
                               frm.Close()
                           End If
                       End Sub
            Billing.Invoke(f, "CmdFkey_Click", f.CmdFkey5, EventArgs.Empty)
            Assert.True(b.Errors.Count = 0, String.Join(vbLf, b.Errors))
            Assert.Equal(1, IntBills)                                               '請求書 1 枚分の一時データ
            Assert.Contains("HAN00040.exe 無し", b.Messages)                       '印刷は HAN00040.exe (ここには無い)
            ' DBNull.ToString gives an empty string, so this holds for a null column as well as an
            ' empty one.
            Assert.Equal("", b.Scalar("SELECT DatePrintSeikyusho FROM TblDtOrderMain WHERE OrderNo=1").ToString())
            Assert.Equal(0, CInt(b.Scalar("SELECT COUNT(*) FROM TblDtUrikakeDataCP8")))
            Assert.False(f.PubObjBlnMeinFormShimeShori)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub F3_ChangesClosingDate_OnlyWithinPreviousCloseAndYesterday()
        Using b As New Billing("4")
            Dim f As frm_Pre = P_PreForm()
            ' The 20th of last month lies after any previous close (none exists) and before
            ' yesterday, so F3 must accept it.
            Dim StrWanted As String = P_LastMonth(20)
            Dim StrTooLate As String = Date.Today.ToString("yyyy/MM/dd")
            b.OnForm = Sub(frm As Form)
                           If TypeOf frm Is ComFrmEntryDate Then
                               Dim d As ComFrmEntryDate = CType(frm, ComFrmEntryDate)
                               d.txtDate1.Text = StrTooLate                          '今日は不可 (昨日まで)
                               d.CmdFkey10.PerformClick()
                               ' Pending messages are processed between the refused entry and the
                               ' accepted one.
                               Application.DoEvents()
                               d.txtDate1.Text = StrWanted
                               d.CmdFkey10.PerformClick()
                           End If
                       End Sub
            Billing.Invoke(f, "CmdFkey_Click", f.CmdFkey3, EventArgs.Empty)
            Assert.True(b.Errors.Count = 0, String.Join(vbLf, b.Errors))
            ' The refusal names yesterday as the latest allowed date, which confirms today was
            ' rejected.
            Assert.Contains("許容日付は " & Date.Today.AddDays(-1).ToString("yyyy/MM/dd") & " 以内の日付です。", b.Messages)
            Assert.Equal(StrWanted, f.lblDateNext.Text)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub F8_UnbilledCheck_NeedsAClose_ThenCountsOpenReceivables()
        Using b As New Billing("4")
            b.AddCustomerAndSale(1, 1, P_LastMonth(10), 11000)
            Dim f As frm_Pre = P_PreForm()
            Billing.Invoke(f, "CmdFkey_Click", f.CmdFkey8, EventArgs.Empty)
            ' F8 refuses until a close has been recorded.
            Assert.Contains("締処理実績がありません。", b.Messages)
            S_Close(b, f)
            Assert.True(f.PubObjBlnMeinFormShimeShori)
            '締処理後: 前回締日で未回収 (入金なし 11000) の請求を数える。frm_Main は開くと自動で数える
            Dim StrInfo As String = Nothing
            b.OnForm = Sub(frm As Form)
                           '開いた画面の Load が数え終わってから読む
                           If TypeOf frm Is frm_Main AndAlso CType(frm, frm_Main).lblTargetInfo0.Text <> "対象件数の有無を確認しています。" Then
                               StrInfo = CType(frm, frm_Main).lblTargetInfo0.Text
                               frm.Close()
                           End If
                       End Sub
            ' This second F8 runs after the close, so it opens frm_Main instead of refusing.
            Billing.Invoke(f, "CmdFkey_Click", f.CmdFkey8, EventArgs.Empty)
            Assert.True(b.Errors.Count = 0, String.Join(vbLf, b.Errors))
            Assert.Equal("2", ComMjVariable.PubStrArg5)
            '締めたばかりの得意先は前回締日で請求済: 売上無未請求は 0 件 (印刷も締更新も無し)
            Assert.Equal("対象データは０件です。", StrInfo)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub F1_Reprint_ListsTheClosedRun_AndRebuildsItsBill()
        Using b As New Billing("4")
            b.AddCustomerAndSale(1, 1, P_LastMonth(10), 11000)
            Dim f As frm_Pre = P_PreForm()
            S_Close(b, f)
            ' The orders are deleted so the bill can only come from the printed-bill data that the
            ' close wrote.
            b.Exec("DELETE FROM TblDtOrderMain")                                   '再印刷は印刷済請求書 (PrtData) から作る
            Dim IntRows As Integer = -1
            Dim IntBills As Integer = -1
            b.OnForm = Sub(frm As Form)
                           If TypeOf frm Is frm_RePrint Then
                               Dim r As frm_RePrint = CType(frm, frm_RePrint)
                               IntRows = r.FpSpread1.ActiveSheet.RowCount
                               ' Choosing row 0 rebuilds that run's bill into the temp table,
                               ' which is counted next while the form is open.
                               Billing.Invoke(r, "S_Selected", 0)
                               IntBills = ComMjOLE.P_GetRecCountTemp1("TmpRptHANA4WPMain", "")
                               r.Close()
                           End If
                       End Sub
            Billing.Invoke(f, "CmdFkey_Click", f.CmdFkey1, EventArgs.Empty)
            Assert.True(b.Errors.Count = 0, String.Join(vbLf, b.Errors))
            ' One close produces exactly one listed run and one rebuilt bill.
            Assert.Equal(1, IntRows)
            Assert.Equal(1, IntBills)
            Assert.Contains("HAN00040.exe 無し", b.Messages)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub BillForm_SavesItsOptions_AndReadsThemBack()
        Using b As New Billing("4")
            Dim f As frm_Pre = P_PreForm()
            ' The argument is set before frm_Main opens directly, without going through frm_Pre.
            ComMjVariable.PubStrArg5 = "1"
            Dim m As frm_Main = Global.CALVAREN.My.MyProject.Forms.frm_Main
            b.OnForm = Sub(frm As Form)
                           CType(frm, frm_Main).RbtnNyukin2.Checked = True               '入金加算: 対象年月末日以前
                           CType(frm, frm_Main).RbtnMember3Code.Checked = True           '明細: 受注番号
                           frm.Close()
                       End Sub
            ' The first dialog's handler sets two options and closes the form, which is expected
            ' to save them.
            m.ShowDialog()
            Dim BlnNyukin2 As Boolean, BlnMember3 As Boolean
            b.OnForm = Sub(frm As Form)
                           BlnNyukin2 = CType(frm, frm_Main).RbtnNyukin2.Checked
                           BlnMember3 = CType(frm, frm_Main).RbtnMember3Code.Checked
                           frm.Close()
                       End Sub
            ' The second dialog's handler reads back what the reopened form shows.
            Global.CALVAREN.My.MyProject.Forms.frm_Main.ShowDialog()
            Assert.True(BlnNyukin2)
            Assert.True(BlnMember3)
            f.Close()
        End Using
    End Sub

End Class
