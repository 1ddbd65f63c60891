Option Strict Off
Imports Xunit
Imports CP8DB009

''' <summary>
''' CP8DB009 仕入車両メンテ／顧客車両メンテ: F10 の保存と読み戻し、その下の規則。
''' 画面は frm_Main（表示する。起動引数を読む Load は外し、Load の後の状態を S_SettingComboList / S_FormClear / S_FormReadOnly で作る）。
''' </summary>
<Collection("CP8DB009 forms")>
Public Class CarTests

    Private Shared Function P_NewEntry(ByVal InIntTarget As Integer) As frm_Main
        MjMyPrj.PubIntTargetData = InIntTarget
        Dim frm As New frm_Main
        'Load reads the process command line: it is taken off, and the state Load leaves is made below
        RemoveHandler frm.Load, CType([Delegate].CreateDelegate(GetType(EventHandler), frm, "frm_Main_Load"), EventHandler)
        frm.Show()
        System.Windows.Forms.Application.DoEvents()
        TestData.Run(frm, "S_SettingComboList")
        TestData.Run(frm, "S_FormClear", True)
        MjMyPrj.PubIntEntryMode = 2
        TestData.Run(frm, "S_FormReadOnly", False)
        Return frm
    End Function

    <Fact>
    Public Sub PurchaseCar_F10_SavesAndIsReadBack()
        Using data As New TestData()
            Dim frm As frm_Main = P_NewEntry(1)
            frm.txtCarShamei.Text = "プリウス"
            frm.txtShadaiBango.Text = "ZVW30-1234567"
            frm.txtColor.Text = "白"
            TestData.Run(frm, "S_CmdF10KeyRun")

            Assert.Contains(data.Messages, Function(m) m.StartsWith("追加 しました。"))
            Assert.Equal(1L, CLng(data.Scalar("SELECT COUNT(*) FROM TblDtZaikoCarNew")))
            Dim StrKey As String = data.Scalar("SELECT CustCarIdKey FROM TblDtZaikoCarNew").ToString()
            '保存後の再表示（P_FormSetTblDtZaikoCar）で同じ車両が照会モードで表示される
            Assert.Equal(StrKey, frm.txtCarIdKey.Text)
            Assert.Equal("ZVW30-1234567", frm.txtShadaiBango.Text)
            Assert.Equal(1, MjMyPrj.PubIntEntryMode)

            '新しい画面でも読み戻せる
            Dim frm2 As frm_Main = P_NewEntry(1)
            Assert.True(CBool(TestData.Run(frm2, "P_FormSetTblDtZaikoCar", StrKey)))
            Assert.Equal("プリウス", frm2.txtCarShamei.Text)
            Assert.Equal("白", frm2.txtColor.Text)
        End Using
    End Sub

    <Fact>
    Public Sub CustomerCar_F10_AddsChangesAndDeletes()
        Using data As New TestData()
            Dim frm As frm_Main = P_NewEntry(2)
            frm.lblCustomerCd.Text = "12"
            frm.txtCarShamei.Text = "フィット"
            frm.txtShadaiBango.Text = "GK3-100"
            TestData.Run(frm, "S_CmdF10KeyRun")
            Dim StrKey As String = frm.txtCarIdKey.Text
            Assert.Equal("GK3-100", data.Scalar("SELECT ShadaiBango FROM TblMfCustomerCarNew WHERE CustCarIdKey = " & StrKey).ToString())
            Assert.Equal(12L, CLng(data.Scalar("SELECT CustomerCd FROM TblMfCustomerCarNew WHERE CustCarIdKey = " & StrKey)))

            '変更（F2 → F10）
            frm.CmdFkey2.PerformClick()
            frm.txtShadaiBango.Text = "GK3-200"
            TestData.Run(frm, "S_CmdF10KeyRun")
            Assert.Contains(data.Messages, Function(m) m.StartsWith("更新 しました。"))
            Assert.Equal("GK3-200", data.Scalar("SELECT ShadaiBango FROM TblMfCustomerCarNew WHERE CustCarIdKey = " & StrKey).ToString())

            '削除（F2 → F9 → はい）は削除フラグを立てる
            frm.CmdFkey2.PerformClick()
            frm.CmdFkey9.PerformClick()
            Assert.Equal("1", data.Scalar("SELECT DeleteFlg FROM TblMfCustomerCarNew WHERE CustCarIdKey = " & StrKey).ToString())
        End Using
    End Sub

    <Fact>
    Public Sub F10_RefusesCarWithoutChassisNumber()
        Using data As New TestData()
            Dim frm As frm_Main = P_NewEntry(1)
            frm.txtCarShamei.Text = "プリウス"
            TestData.Run(frm, "S_CmdF10KeyRun")
            Assert.Contains("車台番号を入力して下さい。", data.Messages)
            Assert.Equal("エラーがあります。", frm.lblInfo.Text)
            Assert.Equal(0L, CLng(data.Scalar("SELECT COUNT(*) FROM TblDtZaikoCarNew")))
        End Using
    End Sub

End Class
