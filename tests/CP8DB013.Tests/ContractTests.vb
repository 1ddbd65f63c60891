Option Strict Off
Imports System.Windows.Forms
Imports Xunit
Imports CP8DB013

''' <summary>
''' CP8DB013 自動車売買契約書: 入力・保存(F10)・読込・削除と印刷(F8)、その下の規則。
''' 画面は My.Forms.frm_Main（プレビュー画面が My.Forms.frm_Main の契約データを読むため）を表示して使う。
''' 起動引数を読む Load は外し、Load の後の状態を S_SettingComboList / S_FormClear / S_FormReadOnly で作る。
''' </summary>
<Collection("CP8DB013 forms")>
Public Class ContractTests

    Private Shared Function P_Field(ByVal InObj As Object, ByVal InStrName As String) As Reflection.FieldInfo
        Return InObj.GetType().GetField(InStrName, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
    End Function

    ''' <summary>新規追加モード（F3）の画面</summary>
    Private Shared Function P_NewContract() As frm_Main
        Dim frm As frm_Main = Global.CP8DB013.My.MyProject.Forms.frm_Main
        RemoveHandler frm.Load, CType([Delegate].CreateDelegate(GetType(EventHandler), frm, "frm_Main_Load"), EventHandler)
        frm.Show()
        Application.DoEvents()
        TestData.Run(frm, "S_SettingComboList")
        TestData.Run(frm, "S_FormClear", True)
        TestData.Run(frm, "S_FormReadOnly", True)
        P_Field(frm, "ObjBlnMenteAccount").SetValue(frm, True)
        frm.CmdFkey3.PerformClick()
        Return frm
    End Function

    <Fact>
    Public Sub SavedContract_PrintsBuyerAndPrice()
        Using data As New TestData()
            Dim frm As frm_Main = P_NewContract()
            frm.txtCarShamei.Text = "クラウン"
            frm.txtShadaiBango.Text = "GRS200-555"
            frm.txtUrinushiName.Text = "売主 一郎"
            frm.txtCurCarPrice.Text = "1,200,000"
            frm.txtCurReCycle.Text = "10,000"
            TestData.Run(frm, "S_CmdF10KeyRun")

            Assert.Contains(data.Messages, Function(m) m.StartsWith("追加 しました。"))
            Dim TypCmd As Type = GetType(ComMjOLE).Assembly.GetType("System.Data.OleDb.OleDbCommand")
            Dim cmd As Object = Activator.CreateInstance(TypCmd, New Object() {"SELECT CurTotalPrice FROM TblDtContractOfCarBought WHERE IdKey = " & frm.txtIdKey.Text, ComMjOLE.PubCnDatPrtData})
            Assert.Equal("1210000", cmd.ExecuteScalar().ToString())
            Assert.Equal("1,210,000", frm.txtCurTotalPrice.Text)

            '印刷（F8）：プレビューの帳票に買主・売主と車両価格・合計が出る
            Dim StrPage As String = Nothing
            data.OnForm = Sub(f As Form)
                              Try
                                  StrPage = CType(f, RptCP8DB013ContractFrm).ObjRpt.Document.Pages(0).Text
                              Finally
                                  f.Close()
                              End Try
                          End Sub
            frm.CmdFkey8.PerformClick()
            Assert.NotNull(StrPage)
            Assert.Contains("テスト自動車", StrPage)
            Assert.Contains("売主 一郎", StrPage)
            Assert.Contains("1,200,000", StrPage)
            Assert.Contains("1,210,000", StrPage)
            frm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub F10_RefusesContractDateThatIsNoDate()
        Using data As New TestData()
            Dim frm As frm_Main = P_NewContract()
            frm.txtCarShamei.Text = "クラウン"
            frm.txtDateContract.Text = "2024/13/40"
            TestData.Run(frm, "S_CmdF10KeyRun")
            Assert.Contains("契約日に誤りがあります。", data.Messages)
            Dim TypCmd As Type = GetType(ComMjOLE).Assembly.GetType("System.Data.OleDb.OleDbCommand")
            Dim cmd As Object = Activator.CreateInstance(TypCmd, New Object() {"SELECT COUNT(*) FROM TblDtContractOfCarBought", ComMjOLE.PubCnDatPrtData})
            Assert.Equal(0L, CLng(cmd.ExecuteScalar()))
            P_Field(frm, "ObjIntJobMode").SetValue(frm, 0)
            frm.Close()
        End Using
    End Sub

End Class
