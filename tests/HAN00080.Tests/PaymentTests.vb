Option Strict Off
Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' HAN00080 一括請求 入金入力: F1 読込（売掛一覧で顧客を選ぶ）→ F3 新規 → 入金日・入金額 → F10 更新。
''' 画面は frm_Main（表示する）。Load は起動引数をプロセスのコマンド行から読むので外し、Load が引数 "1","2"
''' （NORRIDOR の起動: 保守口座あり、HHK）で作る状態（F キーの表示、入金区分・調整事由のコンボ、明細の初期化）を
''' Load と同じ手続きで作る。
''' </summary>
Public Class PaymentTests

    ''' <summary>
    ''' Invokes a private instance method of frm_Main by name, passes args as its parameters, and
    ''' returns its result (Nothing for a Sub).
    ''' </summary>
    Friend Shared Function Run(ByVal frm As HAN00080.frm_Main, ByVal name As String, ParamArray args As Object()) As Object
        Return GetType(HAN00080.frm_Main).GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm, args)
    End Function

    ''' <summary>
    ''' Recreates Load's state: F-key captions, both combo lists, cleared fields and the spread
    ''' layout, with the maintenance account on. OnForm answers the receivables list with
    ''' InStrCustomerCd.
    ''' </summary>
    Private Shared Function P_NewForm(ByVal data As DataFolder, ByVal InStrCustomerCd As String) As HAN00080.frm_Main
        HAN00080.ComMjVariable.PubIntProductOfKind = 2
        HAN00080.ComMjVariable.PubStrProductNameShort = "HHK"
        Dim frm As New HAN00080.frm_Main
        RemoveHandler frm.Load, CType([Delegate].CreateDelegate(GetType(EventHandler), frm, "frm_Main_Load"), EventHandler)
        ' F3 needs this flag. The last test sets it to False and gets the permission refusal.
        GetType(HAN00080.frm_Main).GetField("ObjBlnMenteAccount", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(frm, True)
        frm.CmdFkey1.Text = "F1:読込"
        frm.CmdFkey3.Text = "F3:新規"
        frm.CmdFkey10.Text = "F10:更新"
        HAN00080.ComMjComboBox.S_SetComboBox_ConstNyukinOnlyKbn(frm.CmbYobiTxt2)
        HAN00080.ComMjComboBox.S_SetComboBox_ConstSonkinOnlyKbn(frm.CmbJishaFutanKbn)
        ' Fields are cleared with 0 before the spread is initialised, the same order Load uses.
        Run(frm, "S_FormClear", 0)
        Run(frm, "S_SpdInit")
        frm.Show()
        Application.DoEvents()
        '売掛一覧（ComFrmDtUrikakeLine）では InStrCustomerCd を選ぶ
        data.OnForm = Sub(dlg As Form)
                          If dlg.Name = "ComFrmDtUrikakeLine" Then
                              ' The code is set before the dialog closes, so F1 reads this
                              ' customer once the list returns.
                              HAN00080.ComMjVariable.PubStrSelectIndex1 = InStrCustomerCd
                              dlg.Close()
                          End If
                      End Sub
        Return frm
    End Function

    ''' <summary>顧客 cd（前回請求 30000 円）を F1 で読み、F3 新規にしたフォーム。</summary>
    Private Shared Function P_NewPayment(ByVal data As DataFolder, ByVal cd As Integer) As HAN00080.frm_Main
        ' The customer and its receivable of 30000 are inserted directly; these are what F1 reads
        ' before F3 starts a new entry.
        data.Exec("INSERT INTO TblMfCustomer (CustomerCd, KbnTraide, DeleteFlg) VALUES (" & cd & ", '1', '0')")
        data.Exec("INSERT INTO TblDtUrikakeDataHan (CustomerCd, KonkaiTargetYYYY, KonkaiTargetMM, KonkaiSeikyuKin, DeleteFlg) VALUES (" & cd & ", '2026', '11', 30000, '0')")
        Dim frm As HAN00080.frm_Main = P_NewForm(data, cd.ToString())
        frm.CmdFkey1.PerformClick()
        frm.CmdFkey3.PerformClick()
        Return frm
    End Function

    ''' <summary>P_NewPayment に入金 amount 円を入れて F10 で登録したフォーム。</summary>
    Private Shared Function P_FormWithPayment(ByVal data As DataFolder, ByVal cd As Integer, ByVal amount As String) As HAN00080.frm_Main
        Dim frm As HAN00080.frm_Main = P_NewPayment(data, cd)
        frm.txtNyukinGaku.Text = amount
        ' A payment kind must be chosen; without one, F10 refuses with the kind prompt, as the
        ' last test shows.
        frm.CmbYobiTxt2.SelectedIndex = 1          '入金区分
        frm.CmdFkey10.PerformClick()
        Return frm
    End Function

    ''' <summary>明細 row 行目の選択欄で F5 選択する。</summary>
    Private Shared Sub S_SelectRow(ByVal frm As HAN00080.frm_Main, ByVal row As Integer)
        ' F5 selects from the spread's active cell, so the spread must be the active control with
        ' column 0 of the row active.
        frm.ActiveControl = frm.FpSpread1
        frm.FpSpread1.ActiveSheet.SetActiveCell(row, 0)
        frm.CmdFkey5.PerformClick()
    End Sub

    Private Shared Function P_Nyukin(ByVal data As DataFolder, ByVal cd As Integer, ByVal field As String) As String
        ' ExecuteScalar returns only the first row's value. Each test uses its own customer code
        ' so the row is unambiguous.
        Return data.Scalar("SELECT " & field & " FROM TblDtUrikakeNyukinHan WHERE CustomerCd = " & cd).ToString()
    End Function

    ''' <summary>
    ''' The first payment for customer 7 is saved once with amount 5000 and BlcNo 1.
    ''' </summary>
    <Fact>
    Public Sub F10_AddsANewPaymentForTheChosenCustomer()
        Using data As New DataFolder()
            Dim frm As HAN00080.frm_Main = P_FormWithPayment(data, 7, "5000")
            Assert.Equal("7", frm.txtCustomerCd.Text)
            Assert.Equal(1L, CLng(data.Scalar("SELECT COUNT(*) FROM TblDtUrikakeNyukinHan WHERE CustomerCd = 7 AND DeleteFlg = '0'")))
            Assert.Equal(5000.0, CDbl(P_Nyukin(data, 7, "NyukinGaku")))
            Assert.Equal(1L, CLng(P_Nyukin(data, 7, "BlcNo")))
        End Using
    End Sub

    ''' <summary>
    ''' F5 selects row 0, F2 opens it for change, and F10 updates that same record. The amount
    ''' becomes 8000 and the table still holds one row.
    ''' </summary>
    <Fact>
    Public Sub F5F2F10_ChangesTheSelectedPayment()
        Using data As New DataFolder()
            Dim frm As HAN00080.frm_Main = P_FormWithPayment(data, 9, "5000")
            S_SelectRow(frm, 0)
            Assert.Equal("1", frm.lblBlcNo.Text)
            frm.CmdFkey2.PerformClick()
            frm.txtNyukinGaku.Text = "8000"
            frm.CmdFkey10.PerformClick()
            Assert.Equal(8000.0, CDbl(P_Nyukin(data, 9, "NyukinGaku")))
            Assert.Equal(1L, CLng(data.Scalar("SELECT COUNT(*) FROM TblDtUrikakeNyukinHan")))
        End Using
    End Sub

    ''' <summary>
    ''' F9 keeps the record but sets DeleteFlg to "1", and the grid is refreshed to zero rows.
    ''' </summary>
    <Fact>
    Public Sub F9_DeletesTheSelectedPaymentBySettingItsFlag()
        Using data As New DataFolder()
            Dim frm As HAN00080.frm_Main = P_FormWithPayment(data, 10, "5000")
            S_SelectRow(frm, 0)
            frm.CmdFkey2.PerformClick()
            frm.CmdFkey9.PerformClick()
            Assert.Contains("削除しました。", data.Messages)
            Assert.Equal("1", P_Nyukin(data, 10, "DeleteFlg"))
            Assert.Equal(0, frm.FpSpread1.ActiveSheet.RowCount)
        End Using
    End Sub

    ''' <summary>
    ''' The date is edited on screen before F9, yet the stored row is still flagged deleted.
    ''' </summary>
    <Fact>
    Public Sub F9_DeletesAPaymentWhoseDateWasChangedOnScreen()
        Using data As New DataFolder()
            Dim frm As HAN00080.frm_Main = P_FormWithPayment(data, 11, "5000")
            S_SelectRow(frm, 0)
            frm.CmdFkey2.PerformClick()
            frm.txtNyukinDay.Text = "2026/01/05"
            frm.CmdFkey9.PerformClick()
            Assert.Contains("削除しました。", data.Messages)
            Assert.Equal("1", P_Nyukin(data, 11, "DeleteFlg"))
        End Using
    End Sub

    ''' <summary>
    ''' The TblMfCommon 10000 record gives the last closing month. F8 sets KasanFlg, KasanBillYYYY
    ''' and adds 5000 to KonkaiNukinKin. F2 is then refused, and F7 resets the flag and returns the
    ''' sum to 0.
    ''' </summary>
    <Fact>
    Public Sub F8_AddsThePaymentToTheReceivable_F2RefusesIt_AndF7TakesItBack()
        Using data As New DataFolder()
            '前回の売掛締: 2026年11月
            data.Exec("INSERT INTO TblMfCommon (GRP_CD, DTL_CD, DTL_NM, DTL_KN, DeleteFlg) VALUES (10000, 1, '2026/11/30', '202611', '0')")
            Dim frm As HAN00080.frm_Main = P_FormWithPayment(data, 11, "5000")
            S_SelectRow(frm, 0)
            frm.CmdFkey8.PerformClick()
            Assert.Equal("1", P_Nyukin(data, 11, "KasanFlg"))
            Assert.Equal("2026", P_Nyukin(data, 11, "KasanBillYYYY"))
            Assert.Equal(5000.0, CDbl(data.Scalar("SELECT KonkaiNukinKin FROM TblDtUrikakeDataHan WHERE CustomerCd = 11")))
            S_SelectRow(frm, 0)
            frm.CmdFkey2.PerformClick()
            Assert.Contains("加算済データは変更・削除できません。", data.Messages)
            frm.CmdFkey7.PerformClick()
            Assert.Equal("0", P_Nyukin(data, 11, "KasanFlg"))
            Assert.Equal(0.0, CDbl(data.Scalar("SELECT KonkaiNukinKin FROM TblDtUrikakeDataHan WHERE CustomerCd = 11")))
        End Using
    End Sub

    ''' <summary>
    ''' F11's two prompts are both answered by the timer, and nothing reaches TblDtUrikakeNyukinHan.
    ''' </summary>
    <Fact>
    Public Sub F11_CancelsANewPaymentWithoutSaving()
        Using data As New DataFolder()
            Dim frm As HAN00080.frm_Main = P_NewPayment(data, 13)
            frm.txtNyukinGaku.Text = "5000"
            frm.CmdFkey11.PerformClick()
            Assert.Contains("新規追加 を中止しますか？", data.Messages)
            Assert.Contains("中止 しました。", data.Messages)
            Assert.Equal(0L, CLng(data.Scalar("SELECT COUNT(*) FROM TblDtUrikakeNyukinHan")))
        End Using
    End Sub

    ''' <summary>
    ''' Finds the button by name anywhere in the form's control tree and clicks the first match. If
    ''' no control has that name, indexing the empty result throws.
    ''' </summary>
    Private Shared Sub S_Click(ByVal frm As Form, ByVal name As String)
        CType(frm.Controls.Find(name, True)(0), Button).PerformClick()
    End Sub

    ''' <summary>
    ''' F1 の売掛一覧（NORRIDOR の ComFrmDtUrikakeLine）で 表示 → F8 印刷（売掛データ一覧 ComRptUrikakeDataLine）、
    ''' そこから F2 の入金一覧（ComFrmDtUrikakeNrkLine）で 表示 → F8 印刷（売掛入金データ一覧 ComRptUrikakeNyukinData）。
    ''' </summary>
    <Fact>
    Public Sub F1List_PrintsTheReceivablesReportAndThePaymentsReport()
        Using data As New DataFolder()
            Dim frm As HAN00080.frm_Main = P_FormWithPayment(data, 12, "5000")
            Dim printed As New List(Of String)
            ' The timer fires every 100 ms while a dialog is open. The HashSet lets each dialog
            ' instance be handled only once.
            Dim seen As New HashSet(Of Form)
            data.OnForm = Sub(dlg As Form)
                              If Not seen.Add(dlg) Then Return
                              Select Case dlg.Name
                                  Case "ComFrmDtUrikakeLine", "ComFrmDtUrikakeNrkLine"
                                      '印刷画面はこのタイマー処理の外で開く（Mono はタイマー処理中に同じタイマーを呼ばない）
                                      dlg.BeginInvoke(New MethodInvoker(Sub()
                                                                            S_Click(dlg, "CmdFkey1")
                                                                            S_Click(dlg, "CmdFkey8")
                                                                            ' F2 from the receivables list opens the payments
                                                                            ' list inside this deferred call. Its report form is
                                                                            ' therefore handled after the receivables report,
                                                                            ' which fixes the order in printed.
                                                                            If dlg.Name = "ComFrmDtUrikakeLine" Then S_Click(dlg, "CmdFkey2")
                                                                            dlg.Close()
                                                                        End Sub))
                                  Case "ComRptUrikakeDataLineForm"
                                      ' Only the first page's text is kept for the checks below.
                                      printed.Add(CType(dlg, HAN00080.ComRptUrikakeDataLineForm).Viewer1.Document.Pages(0).Text)
                                      dlg.Close()
                                  Case "ComRptUrikakeNyukinDataForm"
                                      printed.Add(CType(dlg, HAN00080.ComRptUrikakeNyukinDataForm).Viewer1.Document.Pages(0).Text)
                                      dlg.Close()
                              End Select
                          End Sub
            ' Every dialog opens and closes inside this one PerformClick through nested modal
            ' loops, so printed is complete when it returns.
            frm.CmdFkey1.PerformClick()
            Assert.Equal(2, printed.Count)
            Assert.Contains("売掛データ一覧", printed(0))
            ' 30,000 is the billed amount inserted by P_NewPayment, and 5,000 is the payment saved
            ' by P_FormWithPayment.
            Assert.Contains("30,000", printed(0))
            Assert.Contains("売掛入金データ一覧", printed(1))
            Assert.Contains("5,000", printed(1))
        End Using
    End Sub

    <Fact>
    Public Sub F10_RefusesAPaymentWithoutItsKind_AndF3NeedsTheMaintenanceAccount()
        Using data As New DataFolder()
            Dim frm As HAN00080.frm_Main = P_NewPayment(data, 8)
            frm.txtNyukinGaku.Text = "5000"
            frm.CmdFkey10.PerformClick()
            Assert.Contains(data.Messages, Function(m) m.StartsWith("入金区分を選択して下さい。"))
            '保守口座なし（引数 1 以外）では新規にできない
            Dim frm2 As HAN00080.frm_Main = P_NewForm(data, "8")
            GetType(HAN00080.frm_Main).GetField("ObjBlnMenteAccount", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(frm2, False)
            frm2.CmdFkey1.PerformClick()
            frm2.CmdFkey3.PerformClick()
            Assert.Contains(data.Messages, Function(m) m.StartsWith("操作権限がありません。"))
            ' Neither form saved anything: the first lacked a payment kind, and the second could
            ' not start a new entry.
            Assert.Equal(0L, CLng(data.Scalar("SELECT COUNT(*) FROM TblDtUrikakeNyukinHan")))
        End Using
    End Sub

End Class
