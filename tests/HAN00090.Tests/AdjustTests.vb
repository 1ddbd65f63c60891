Option Strict Off
Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' HAN00090 一括請求売掛残額調整入力: F1 読込（顧客選択）→ F2 変更 → 調整方法1で金額入力 → F10 更新。
''' 画面は frm_Main（表示し、Load も通す）。Load は起動引数をプロセスのコマンド行から読む: 試験のコマンド行にはタブが
''' 無いので、NORRIDOR の起動引数 "1","2" はここで置いた値を Load が使う（AllData は Load が開く）。
''' </summary>
Public Class AdjustTests

    ''' <summary>
    ''' Looks up a private instance method of frm_Main by name and runs it, so a test can run a step
    ''' such as S_ReCalc directly. An exception thrown inside the method arrives wrapped in
    ''' TargetInvocationException. A name with no match makes GetMethod return Nothing, so the
    ''' Invoke call fails with a NullReferenceException.
    ''' </summary>
    Friend Shared Function Run(ByVal frm As HAN00090.frm_Main, ByVal name As String, ParamArray args As Object()) As Object
        Return GetType(HAN00090.frm_Main).GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm, args)
    End Function

    '開いた顧客選択画面の大きさ
    Private Shared ObjSizSearch As Drawing.Size

    Private Shared Function P_NewForm(ByVal data As DataFolder, ByVal InStrCustomerCd As String) As HAN00090.frm_Main
        ' These are shared globals, so they outlive a form and are set again before every new
        ' form's Load reads them.
        HAN00090.ComMjVariable.PubStrCtrl001 = "1"
        HAN00090.ComMjVariable.PubStrCtrl002 = "2"
        ' Closing the data database first means no connection from an earlier test is still open
        ' when this form's Load opens AllData.
        HAN00090.ComMjOLE.S_JetMdbCloseDataMdb()
        Dim frm As New HAN00090.frm_Main
        frm.Show()
        ' Pumping messages here lets Show finish and the form settle before the test presses any
        ' key.
        Application.DoEvents()
        '顧客選択画面（ComFrmMfCustomerLine）では InStrCustomerCd を選ぶ
        data.OnForm = Sub(dlg As Form)
                          ' Only the customer-selection dialog is answered; any other form that
                          ' reaches the hook stays open.
                          If dlg.Name = "ComFrmMfCustomerLine" Then
                              ' The size is kept in a shared field for the DPI assertion, so it
                              ' holds whatever the last selection dialog measured.
                              ObjSizSearch = dlg.Size
                              ' The customer code goes into the shared selection variable, as if
                              ' the user had picked that row, and closing the dialog hands it back
                              ' to the form.
                              HAN00090.ComMjVariable.PubStrSelectIndex2 = InStrCustomerCd
                              dlg.Close()
                          End If
                      End Sub
        Return frm
    End Function

    ''' <summary>顧客 cd を F1 で読み、F2 変更にしたフォーム。</summary>
    Private Shared Function P_ChangeMode(ByVal data As DataFolder, ByVal cd As Integer) As HAN00090.frm_Main
        ' Trade kind '1', customer kind '2' and bill kind '2' are the codes the first test expects
        ' to show as 得意先, 法人 and 月次一括請求. cd is an Integer, so it is joined into the SQL without
        ' quotes.
        data.Exec("INSERT INTO TblMfCustomer (CustomerCd, KbnTraide, KbnCustomer, BillKubun, DeleteFlg) VALUES (" & cd & ", '1', '2', '2', '0')")
        Dim frm As HAN00090.frm_Main = P_NewForm(data, cd.ToString())
        ' F1 opens the selection dialog that the hook answers with cd; F2 then switches that
        ' loaded customer into change mode, so the two presses must come in this order.
        frm.CmdFkey1.PerformClick()
        frm.CmdFkey2.PerformClick()
        Return frm
    End Function

    <Fact>
    Public Sub F10_AddsTheAdjustmentRowAndTheReceivableTotal()
        Using data As New DataFolder()
            Dim frm As HAN00090.frm_Main = P_ChangeMode(data, 5)
            '顧客選択画面は画面の DPI の大きさ（Load が決める係数）で開き、選んだ顧客の区分はそれぞれの名称で出る
            Assert.InRange(ObjSizSearch.Width, 700, 2000)
            Assert.InRange(ObjSizSearch.Height, 500, 2000)
            Assert.Equal("5", frm.txtCustomerCd.Text)
            Assert.Equal("得意先|法人|月次一括請求", frm.txtKbnTraide.Text & "|" & frm.txtKbnCustomer.Text & "|" & frm.txtBillKubun.Text)
            frm.RadioButton1.Checked = True
            frm.txtEntryGaku.Text = "45000"
            ' Runs the recalculation so that the amounts F10 checks and saves are derived from the
            ' 45000 set in the text box.
            Run(frm, "S_ReCalc")
            frm.CmdFkey10.PerformClick()

            ' One F10 writes one adjustment row with DeleteFlg '2' that carries the amount in
            ' YobiDbl1, plus one receivables row for the same customer.
            Assert.Equal(1L, CLng(data.Scalar("SELECT COUNT(*) FROM TblDtUrikakeNyukinHan WHERE CustomerCd = 5 AND DeleteFlg = '2'")))
            Assert.Equal(45000.0, CDbl(data.Scalar("SELECT YobiDbl1 FROM TblDtUrikakeNyukinHan WHERE CustomerCd = 5")))
            Assert.Equal(1L, CLng(data.Scalar("SELECT COUNT(*) FROM TblDtUrikakeDataHan WHERE CustomerCd = 5")))
        End Using
    End Sub

    <Fact>
    Public Sub F10_RefusesAZeroAdjustment_AndANegativeBalanceWhenAnsweredNo()
        Using data As New DataFolder()
            Dim frm As HAN00090.frm_Main = P_ChangeMode(data, 6)
            frm.RadioButton1.Checked = True
            '調整額 0 円: 保存しない
            frm.txtEntryGaku.Text = "0"
            Run(frm, "S_ReCalc")
            frm.CmdFkey10.PerformClick()
            ' The zero amount is refused before anything is written, and the same form is reused
            ' for the negative case.
            Assert.Contains(data.Messages, Function(m) m.StartsWith("調整金額が ０ 円です。"))
            '調整後の残高がマイナス: 確認に「いいえ」で保存しない
            data.AnswerNo = True
            frm.txtEntryGaku.Text = "-3000"
            Run(frm, "S_ReCalc")
            frm.CmdFkey10.PerformClick()
            Assert.Contains(data.Messages, Function(m) m.Contains("マイナスになります。"))
            ' Both tables are empty, which shows that neither refusal wrote anything.
            Assert.Equal(0L, CLng(data.Scalar("SELECT COUNT(*) FROM TblDtUrikakeNyukinHan")))
            Assert.Equal(0L, CLng(data.Scalar("SELECT COUNT(*) FROM TblDtUrikakeDataHan")))
        End Using
    End Sub

    <Fact>
    Public Sub F10_Method2_SavesTheFourComponentsAndTheirAdjustment()
        Using data As New DataFolder()
            Dim frm As HAN00090.frm_Main = P_ChangeMode(data, 4)
            frm.RadioButton2.Checked = True
            frm.txtKonkaiMaeSeikyuKin.Text = "10000"    '④前回御請求額
            frm.txtKonkaiNukinKin.Text = "3000"         '⑤御入金額
            frm.txtKonkaiOkaiageKin.Text = "2000"       '⑥今回御買上額
            frm.txtKonkaiSeikyuTaxKin.Text = "200"      '⑦消費税額
            ' With no earlier receivables row, the earlier ① is 0, so ① = 10000 - 3000 + 2000 +
            ' 200 = 9200, and the adjustment is also 9200.
            Run(frm, "S_ReCalc")
            frm.CmdFkey10.PerformClick()
            Assert.Equal(2000.0, CDbl(data.Scalar("SELECT KonkaiOkaiageKin FROM TblDtUrikakeDataHan WHERE CustomerCd = 4")))
            '①今回御請求額 = ④ - ⑤ + ⑥ + ⑦（税区分 0）、調整額 = ① - 調整前の ①（0）
            Assert.Equal(9200.0, CDbl(data.Scalar("SELECT KonkaiSeikyuKin FROM TblDtUrikakeDataHan WHERE CustomerCd = 4")))
            Assert.Equal(9200.0, CDbl(data.Scalar("SELECT YobiDbl1 FROM TblDtUrikakeNyukinHan WHERE CustomerCd = 4")))
        End Using
    End Sub

    <Fact>
    Public Sub Method2AnsweredNo_KeepsMethod1AndTheEnteredAmount()
        Using data As New DataFolder()
            Dim frm As HAN00090.frm_Main = P_ChangeMode(data, 7)
            frm.RadioButton1.Checked = True
            frm.txtEntryGaku.Text = "45000"
            '調整方法２へ: 調整方法１を初期値にする確認に「いいえ」なら、調整方法１と入れた金額のまま
            data.AnswerNo = True
            ' The switch to method 2 asks first; answering No puts the radio back on method 1 and
            ' leaves the amount as typed.
            frm.RadioButton2.Checked = True
            Assert.True(frm.RadioButton1.Checked)
            ' The amount reads back with a thousands separator, so the form formatted the 45000
            ' typed earlier.
            Assert.Equal("45,000", frm.txtEntryGaku.Text)
        End Using
    End Sub

    <Fact>
    Public Sub F11_CancelsTheChangeAndShowsTheCustomerAgain()
        Using data As New DataFolder()
            Dim frm As HAN00090.frm_Main = P_ChangeMode(data, 3)
            frm.txtEntryGaku.Text = "45000"
            ' F11 abandons the typed 45000: the test expects a message, the customer shown again
            ' in inquiry mode, and no payment row.
            frm.CmdFkey11.PerformClick()
            Assert.Contains("中止 しました。", data.Messages)
            Assert.Equal("3", frm.txtCustomerCd.Text)
            Assert.EndsWith("照会 モード", frm.Text)
            Assert.Equal(0L, CLng(data.Scalar("SELECT COUNT(*) FROM TblDtUrikakeNyukinHan")))
        End Using
    End Sub

End Class
