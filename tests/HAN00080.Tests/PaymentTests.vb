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

    Friend Shared Function Run(ByVal frm As HAN00080.frm_Main, ByVal name As String, ParamArray args As Object()) As Object
        Return GetType(HAN00080.frm_Main).GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm, args)
    End Function

    Private Shared Function P_NewForm(ByVal data As DataFolder, ByVal InStrCustomerCd As String) As HAN00080.frm_Main
        HAN00080.ComMjVariable.PubIntProductOfKind = 2
        HAN00080.ComMjVariable.PubStrProductNameShort = "HHK"
        Dim frm As New HAN00080.frm_Main
        RemoveHandler frm.Load, CType([Delegate].CreateDelegate(GetType(EventHandler), frm, "frm_Main_Load"), EventHandler)
        GetType(HAN00080.frm_Main).GetField("ObjBlnMenteAccount", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(frm, True)
        frm.CmdFkey1.Text = "F1:読込"
        frm.CmdFkey3.Text = "F3:新規"
        frm.CmdFkey10.Text = "F10:更新"
        HAN00080.ComMjComboBox.S_SetComboBox_ConstNyukinOnlyKbn(frm.CmbYobiTxt2)
        HAN00080.ComMjComboBox.S_SetComboBox_ConstSonkinOnlyKbn(frm.CmbJishaFutanKbn)
        Run(frm, "S_FormClear", 0)
        Run(frm, "S_SpdInit")
        frm.Show()
        Application.DoEvents()
        '売掛一覧（ComFrmDtUrikakeLine）では InStrCustomerCd を選ぶ
        data.OnForm = Sub(dlg As Form)
                          If dlg.Name = "ComFrmDtUrikakeLine" Then
                              HAN00080.ComMjVariable.PubStrSelectIndex1 = InStrCustomerCd
                              dlg.Close()
                          End If
                      End Sub
        Return frm
    End Function

    <Fact>
    Public Sub F10_AddsANewPaymentForTheChosenCustomer()
        Using data As New DataFolder()
            data.Exec("INSERT INTO TblMfCustomer (CustomerCd, KbnTraide, DeleteFlg) VALUES (7, '1', '0')")
            data.Exec("INSERT INTO TblDtUrikakeDataHan (CustomerCd, KonkaiTargetYYYY, KonkaiTargetMM, KonkaiSeikyuKin, DeleteFlg) VALUES (7, '2026', '11', 30000, '0')")
            Dim frm As HAN00080.frm_Main = P_NewForm(data, "7")
            frm.CmdFkey1.PerformClick()
            Assert.Equal("7", frm.txtCustomerCd.Text)
            frm.CmdFkey3.PerformClick()
            frm.txtNyukinGaku.Text = "5000"
            frm.CmbYobiTxt2.SelectedIndex = 1          '入金区分
            frm.CmdFkey10.PerformClick()

            Assert.Equal(1L, CLng(data.Scalar("SELECT COUNT(*) FROM TblDtUrikakeNyukinHan WHERE CustomerCd = 7 AND DeleteFlg = '0'")))
            Assert.Equal(5000.0, CDbl(data.Scalar("SELECT NyukinGaku FROM TblDtUrikakeNyukinHan WHERE CustomerCd = 7")))
            Assert.Equal(1L, CLng(data.Scalar("SELECT BlcNo FROM TblDtUrikakeNyukinHan WHERE CustomerCd = 7")))
        End Using
    End Sub

    <Fact>
    Public Sub F10_RefusesAPaymentWithoutItsKind_AndF3NeedsTheMaintenanceAccount()
        Using data As New DataFolder()
            data.Exec("INSERT INTO TblMfCustomer (CustomerCd, KbnTraide, DeleteFlg) VALUES (8, '1', '0')")
            data.Exec("INSERT INTO TblDtUrikakeDataHan (CustomerCd, KonkaiTargetYYYY, KonkaiTargetMM, KonkaiSeikyuKin, DeleteFlg) VALUES (8, '2026', '11', 30000, '0')")
            Dim frm As HAN00080.frm_Main = P_NewForm(data, "8")
            frm.CmdFkey1.PerformClick()
            frm.CmdFkey3.PerformClick()
            frm.txtNyukinGaku.Text = "5000"
            frm.CmdFkey10.PerformClick()
            Assert.Contains(data.Messages, Function(m) m.StartsWith("入金区分を選択して下さい。"))
            '保守口座なし（引数 1 以外）では新規にできない
            Dim frm2 As HAN00080.frm_Main = P_NewForm(data, "8")
            GetType(HAN00080.frm_Main).GetField("ObjBlnMenteAccount", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(frm2, False)
            frm2.CmdFkey1.PerformClick()
            frm2.CmdFkey3.PerformClick()
            Assert.Contains(data.Messages, Function(m) m.StartsWith("操作権限がありません。"))
            Assert.Equal(0L, CLng(data.Scalar("SELECT COUNT(*) FROM TblDtUrikakeNyukinHan")))
        End Using
    End Sub

End Class
