Option Strict Off
Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' HAN00070 一括請求データ 請求書出力 取消: データNo を入れて F1 表示 → F10 取消。
''' 画面は frm_Main（表示する）。Load は起動引数をプロセスのコマンド行から読むので外し、Load が引数 "2"
''' （NORRIDOR の起動）と前回の一括請求の記録（TblMfCommon 10000）で作る状態をここで作る。
''' </summary>
Public Class CancelTests

    ''' <summary>
    ''' Writes a private instance field of frm_Main by reflection. It is used to set what Load would
    ''' read from the last run record.
    ''' </summary>
    Private Shared Sub S_Set(ByVal frm As HAN00070.frm_Main, ByVal name As String, ByVal value As Object)
        GetType(HAN00070.frm_Main).GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(frm, value)
    End Sub

    '前回の一括請求は 2026年11月分。No=10 はその請求書出力済みの月次一括請求（請求区分 2）
    Private Shared Function P_NewForm(ByVal data As DataFolder) As HAN00070.frm_Main
        ' Order 10 is billed and printed with a bill year and month equal to the target set below,
        ' so F1 accepts it.
        data.Exec("INSERT INTO TblDtOrderHanMain (OrderNo, DateSaled, DatePrintSeikyusho, BillKubun, BillYear, BillMonth, BillYyyyMm, TotalGokeiGaku, DeleteFlg) VALUES (10, '2026/11/20', '2026/11/30', '2', 2026, 11, '202611', 11000, '0')")
        HAN00070.ComMjVariable.PubIntProductOfKind = 2
        Dim frm As New HAN00070.frm_Main
        RemoveHandler frm.Load, CType([Delegate].CreateDelegate(GetType(EventHandler), frm, "frm_Main_Load"), EventHandler)
        ' This is the TblMfCommon group whose record Load uses for the last batch-billing run.
        S_Set(frm, "ObjIntTblMfCommonGrpKey", 10000)
        S_Set(frm, "ObjStrTargetYYYY", "2026")
        S_Set(frm, "ObjStrTargetMM", "11")
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    <Fact>
    Public Sub F10_ClearsTheInvoicePrintAndBillMonthOfTheShownRecord()
        Using data As New DataFolder()
            Dim frm As HAN00070.frm_Main = P_NewForm(data)
            frm.txtSelIndex.Text = "10"
            frm.CmdFkey1.PerformClick()
            frm.CmdFkey10.PerformClick()
            Assert.Contains(data.Messages, Function(m) m.Contains("請求済から未請求にしてよろしいですか"))
            Assert.Equal("", data.Scalar("SELECT DatePrintSeikyusho FROM TblDtOrderHanMain WHERE OrderNo = 10").ToString())
            Assert.Equal(0, CInt(data.Scalar("SELECT BillYear FROM TblDtOrderHanMain WHERE OrderNo = 10")))
            Assert.Equal("", data.Scalar("SELECT BillYyyyMm FROM TblDtOrderHanMain WHERE OrderNo = 10").ToString())
        End Using
    End Sub

    ''' <summary>
    ''' Order 11 belongs to another billing month and gets code 006. Order 12 has no print date and
    ''' gets code 004. F10 with a number other than the one shown changes nothing.
    ''' </summary>
    <Fact>
    Public Sub F1_RefusesRecordsOutsideTheLastRun_AndF10NeedsTheShownNo()
        Using data As New DataFolder()
            data.Exec("INSERT INTO TblDtOrderHanMain (OrderNo, DateSaled, DatePrintSeikyusho, BillKubun, BillYear, BillMonth, DeleteFlg) VALUES (11, '2026/10/20', '2026/10/31', '2', 2026, 10, '0')")
            data.Exec("INSERT INTO TblDtOrderHanMain (OrderNo, DateSaled, DatePrintSeikyusho, BillKubun, BillYear, BillMonth, DeleteFlg) VALUES (12, '2026/11/20', '', '2', 0, 0, '0')")
            Dim frm As HAN00070.frm_Main = P_NewForm(data)
            frm.txtSelIndex.Text = "11"
            frm.CmdFkey1.PerformClick()
            Assert.Contains("(006:請求年月が対象年月以外)", frm.lblDataInfo.Text)
            frm.txtSelIndex.Text = "12"
            frm.CmdFkey1.PerformClick()
            Assert.Contains("(004:未請求データ)", frm.lblDataInfo.Text)
            '表示した No と違う No では取り消さない
            frm.txtSelIndex.Text = "10"
            frm.CmdFkey1.PerformClick()
            frm.txtSelIndex.Text = "11"
            ' The box now holds 11 while 10 is shown, so no confirmation appears and order 10
            ' keeps its print date.
            frm.CmdFkey10.PerformClick()
            Assert.DoesNotContain(data.Messages, Function(m) m.Contains("請求済から未請求にしてよろしいですか"))
            Assert.Equal("2026/11/30", data.Scalar("SELECT DatePrintSeikyusho FROM TblDtOrderHanMain WHERE OrderNo = 10").ToString())
        End Using
    End Sub

    <Fact>
    Public Sub F10_CancelsANoTypedWithLeadingZeros()
        Using data As New DataFolder()
            Dim frm As HAN00070.frm_Main = P_NewForm(data)
            ' "010" is still matched to order 10, so the typed text is compared as a number rather
            ' than as text.
            frm.txtSelIndex.Text = "010"
            frm.CmdFkey1.PerformClick()
            frm.CmdFkey10.PerformClick()
            Assert.Equal("", data.Scalar("SELECT DatePrintSeikyusho FROM TblDtOrderHanMain WHERE OrderNo = 10").ToString())
        End Using
    End Sub

    <Fact>
    Public Sub F1_WithANoBeyondTheIntegerRange_ShowsAMessageAndLeavesTheFormUsable()
        Using data As New DataFolder()
            Dim frm As HAN00070.frm_Main = P_NewForm(data)
            ' This value is larger than 2147483647, the largest Integer, so reading it fails
            ' inside P_ReadData.
            frm.txtSelIndex.Text = "99999999999"
            frm.CmdFkey1.PerformClick()
            Assert.Contains(data.Messages, Function(m) m.Contains("P_ReadData Error"))
            ' The form is still enabled after the error, so it can be used again.
            Assert.True(frm.Enabled)
        End Using
    End Sub

End Class
