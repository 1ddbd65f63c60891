Option Strict Off
Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' HAN00050 随時請求処理データ 請求書出力: 帳票・出力日付・宛名を選んで F5 開始 → 出力コードを渡して
''' 伝票一覧（ComFrmDtOrderLine、印刷はそちら）を開く。画面は frm_Main（表示する）。Load は起動引数を
''' プロセスのコマンド行から読むので外し、Load が引数 "1"（NORRIDOR の 随時請求分請求書出力）で作る状態をここで作る。
''' 開いた伝票一覧は、受け取った値を控えて閉じる。
''' </summary>
Public Class OutputTests

    ''' <summary>
    ''' Builds a shown frm_Main in job mode 1 without running Load. OnForm records what the slip
    ''' list receives as "PubStrCtrl001,PubIntCtrl001,PubIntCtrl002" and then closes the list.
    ''' </summary>
    Private Shared Function P_NewForm(ByVal data As DataFolder, ByVal opened As List(Of String)) As HAN00050.frm_Main
        HAN00050.ComMjVariable.PubIntProductOfKind = 2
        Dim frm As New HAN00050.frm_Main
        ' RemoveHandler matches a delegate by its target and method. This delegate, built for the
        ' private frm_Main_Load on frm, therefore detaches the wired handler before Show raises
        ' Load.
        RemoveHandler frm.Load, CType([Delegate].CreateDelegate(GetType(EventHandler), frm, "frm_Main_Load"), EventHandler)
        ' ObjIntJobMode is private, so reflection sets mode 1, the value Load derives from the
        ' argument "1".
        GetType(HAN00050.frm_Main).GetField("ObjIntJobMode", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(frm, 1)
        HAN00050.ComMjVariable.S_SetDpiAdjustmentFactor(frm.CreateGraphics().DpiX.ToString)
        ' This is the caption Load would give the F5 button.
        frm.CmdFkey5.Text = "F5:開始"
        frm.Show()
        ' DoEvents lets the form finish showing before the test clicks its buttons.
        Application.DoEvents()
        data.OnForm = Sub(dlg As Form)
                          If dlg.Name = "ComFrmDtOrderLine" Then
                              ' The globals are read while the list dialog is open, so they hold
                              ' the values frm_Main passed to it.
                              opened.Add(HAN00050.ComMjVariable.PubStrCtrl001 & "," & HAN00050.ComMjVariable.PubIntCtrl001 & "," & HAN00050.ComMjVariable.PubIntCtrl002)
                              dlg.Close()
                          End If
                      End Sub
        Return frm
    End Function

    ''' <summary>
    ''' Picking the A4 estimate, the estimate date and the customer-name addressee, then pressing
    ''' F5, opens the list exactly once and records "101,2,0".
    ''' </summary>
    <Fact>
    Public Sub F5_OpensTheSlipListWithTheOutputCodeDateKindAndAddressee()
        Using data As New DataFolder()
            Dim opened As New List(Of String)
            Dim frm As HAN00050.frm_Main = P_NewForm(data, opened)
            frm.RbtnA3Est.Checked = True          'A4白紙 見積書出力
            frm.RbtnDay02Est.Checked = True       '見積日付
            frm.RbtnAtena2.Checked = True         '顧客名
            frm.CmdFkey5.PerformClick()
            Assert.Equal(New String() {"101,2,0"}, opened.ToArray())
        End Using
    End Sub

    ''' <summary>
    ''' Two refusals: an estimate with the sales date, then a bill with the estimate date. Neither
    ''' opens the list, and both messages are captured by the timer.
    ''' </summary>
    <Fact>
    Public Sub F5_RefusesADateKindTheDocumentCannotCarry()
        Using data As New DataFolder()
            Dim opened As New List(Of String)
            Dim frm As HAN00050.frm_Main = P_NewForm(data, opened)
            frm.RbtnA3Est.Checked = True          '見積書に 売上計上日付 は不可
            frm.RbtnDay04Saled.Checked = True
            frm.CmdFkey5.PerformClick()
            frm.RbtnA1Bill1.Checked = True        '請求書に 見積日付 は不可
            frm.RbtnDay02Est.Checked = True
            frm.CmdFkey5.PerformClick()
            Assert.Empty(opened)
            Assert.Contains(data.Messages, Function(m) m.StartsWith("出力日付を 売上計上日付 にできる帳票は"))
            Assert.Contains(data.Messages, Function(m) m.StartsWith("出力日付を 見積日付 にできる帳票は 見積書 だけです。"))
        End Using
    End Sub

    ''' <summary>
    ''' Mode 3 is set after construction, so F5 takes the cancel path. It opens the list once with
    ''' an output code starting "401" and hides the main form afterwards.
    ''' </summary>
    <Fact>
    Public Sub F5_InCancelMode_OpensTheSlipListWith401_AndClosesAfterIt()
        Using data As New DataFolder()
            Dim opened As New List(Of String)
            Dim frm As HAN00050.frm_Main = P_NewForm(data, opened)
            '引数 "3"（NORRIDOR の 随時請求分請求書出力 取消）
            GetType(HAN00050.frm_Main).GetField("ObjIntJobMode", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(frm, 3)
            frm.CmdFkey5.PerformClick()
            Assert.StartsWith("401,", Assert.Single(opened))
            Assert.False(frm.Visible)
        End Using
    End Sub

    ''' <summary>
    ''' Orders 1 and 2 are both printed today. Only order 1 appears in the cancel list, and only its
    ''' bill print date is cleared.
    ''' </summary>
    <Fact>
    Public Sub CancelMode_ListsThePrintedBills_AndF5ClearsTheBillPrintDate()
        Using data As New DataFolder()
            Dim StrToday As String = Date.Today.ToString("yyyy/MM/dd")
            '請求書出力済の売上: 1 は発生都度請求(掛け)、2 はＢ請求(一括請求)
            For Each StrRow As String In New String() {"1, '0'", "2, '2'"}
                ' Each row gets order number and billing kind from StrRow, today's sales and print
                ' dates, no payment, and a total of 11000.
                data.Exec("INSERT INTO TblDtOrderHanMain (OrderNo, BillKubun, YobiNum1, YobiNum3, DeleteFlg, DateSaled, DatePrintSeikyusho, DateNyukinKanryo, TotalNyukinGaku, TotalGokeiGaku) " &
                          "VALUES (" & StrRow & ", 0, 0, '0', '" & StrToday & "', '" & StrToday & "', '', 0, 11000)")
            Next
            ' listed stays Nothing until the list dialog is first seen. It also serves as the flag
            ' that stops later ticks from handling the dialog again.
            Dim listed As List(Of String) = Nothing
            Dim frm As HAN00050.frm_Main = P_NewForm(data, New List(Of String))
            '伝票一覧での操作はタイマーの外で行う（F5 の結果メッセージを後のタイマーが閉じる）
            data.OnForm = Sub(dlg As Form)
                              If dlg.Name <> "ComFrmDtOrderLine" OrElse listed IsNot Nothing Then Exit Sub
                              listed = New List(Of String)
                              Dim lst As HAN00050.ComFrmDtOrderLine = CType(dlg, HAN00050.ComFrmDtOrderLine)
                              lst.BeginInvoke(New Action(Sub()
                                                             lst.CmdFkey1.PerformClick()                              'F1:表示
                                                             For IntRow As Integer = 0 To lst.FpSpread1.ActiveSheet.RowCount - 1
                                                                 ' Column 2 is read as the order number shown, and
                                                                 ' column 1 is set to True to check the row before
                                                                 ' F5.
                                                                 listed.Add(lst.FpSpread1.ActiveSheet.Cells(IntRow, 2).Value.ToString())
                                                                 lst.FpSpread1.ActiveSheet.Cells(IntRow, 1).Value = True
                                                             Next
                                                             ' F5 in the list cancels the checked rows, and the
                                                             ' resulting message is closed by a later tick.
                                                             lst.CmdFkey5.PerformClick()                              'F5:取消
                                                             lst.Close()
                                                         End Sub))
                          End Sub
            GetType(HAN00050.frm_Main).GetField("ObjIntJobMode", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(frm, 3)
            frm.CmdFkey5.PerformClick()
            ' Only order 1 was listed; order 2's billing kind keeps it out of the list.
            Assert.Equal(New String() {"1"}, listed.ToArray())
            HAN00050.ComMjOLE.P_JetMdbOpenDataMDB()                                    'frm_Main の終了で閉じた AllData を開き直して確かめる
            Assert.Equal("", data.Scalar("SELECT DatePrintSeikyusho FROM TblDtOrderHanMain WHERE OrderNo = 1").ToString())
            ' Order 2 was not listed, so its print date is unchanged.
            Assert.Equal(StrToday, data.Scalar("SELECT DatePrintSeikyusho FROM TblDtOrderHanMain WHERE OrderNo = 2").ToString())
        End Using
    End Sub

End Class
