Option Strict Off
Imports System.Windows.Forms
Imports Xunit
Imports CP8DB014

''' <summary>
''' CP8DB014 古物台帳: 台帳データの入力・保存(F10)・読込と、受入日付の上限（使用有効期限＋1ケ月）。
''' frm_Entry は起動引数を読まないので表示して使う。閉じると My.Forms.frm_Main を表示するので、その Load
''' （起動引数を読む）は外しておく。
''' </summary>
<Collection("CP8DB014 forms")>
Public Class LedgerTests

    Private Shared Function P_OpenEntry(ByVal InStrIndex As String) As frm_Entry
        Dim frmMain As frm_Main = Global.CP8DB014.My.MyProject.Forms.frm_Main
        RemoveHandler frmMain.Load, CType([Delegate].CreateDelegate(GetType(EventHandler), frmMain, "frm_Main_Load"), EventHandler)
        frmMain.ObjBlnMenteAccount = True
        ComMjVariable.PubStrSelectIndex1 = InStrIndex
        Dim frm As New frm_Entry
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    Private Shared Function P_Count(ByVal InStrSql As String) As Long
        Dim TypCmd As Type = GetType(ComMjOLE).Assembly.GetType("System.Data.OleDb.OleDbCommand")
        Dim cmd As Object = Activator.CreateInstance(TypCmd, New Object() {InStrSql, ComMjOLE.PubCnDatPrtData})
        Return CLng(cmd.ExecuteScalar())
    End Function

    <Fact>
    Public Sub LedgerEntry_PastTheLimitDate_IsRefused()
        Using data As New TestData()
            ComMjVariable.PubStrLimitMaxDate = "2020/03/31"
            Dim frm As frm_Entry = P_OpenEntry("")
            frm.ChkFlg1.Checked = True
            frm.txtBoughtDate.Text = "2099/01/10"
            frm.txtCarShameiBoughtName1.Text = "カローラ"
            TestData.Run(frm, "S_CmdF10KeyRun")
            Assert.Contains(data.Messages, Function(m) m.Contains("(使用有効期限＋1ケ月)までの日付です。"))
            Assert.Equal("エラーがあります。", frm.lblInfo.Text)
            Assert.Equal(0L, P_Count("SELECT COUNT(*) FROM TblDtKobutsuDaicho"))
            frm.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub LedgerEntry_F10_SavesAndIsReadBack()
        Using data As New TestData()
            Dim frm As frm_Entry = P_OpenEntry("")
            frm.ChkFlg1.Checked = False
            frm.txtBoughtDate.Text = "2024/05/01"
            frm.txtCarShameiBoughtName1.Text = "カローラ"
            frm.txtShadaiBangoBoushtNotes1.Text = "NZE161-777"
            frm.txtBoughtCutomerName.Text = "受入 太郎"
            frm.txtBoughtPrice.Text = "500,000"
            TestData.Run(frm, "S_CmdF10KeyRun")
            Assert.Contains(data.Messages, Function(m) m.StartsWith("追加 しました。"))
            Assert.Equal(1L, P_Count("SELECT COUNT(*) FROM TblDtKobutsuDaicho WHERE BoushtNotes1 = 'NZE161-777' AND BoughtPrice = '500000'"))
            Assert.True(ComMjVariable.PubBlnCtrl001)

            '一覧から開く（PubStrSelectIndex1 = 台帳ID）と照会モードで読み込む
            Dim StrKey As String = P_Count("SELECT MAX(IdKey) FROM TblDtKobutsuDaicho").ToString()
            Dim frm2 As frm_Entry = P_OpenEntry(StrKey)
            Assert.Equal("カローラ", frm2.txtCarShameiBoughtName1.Text)
            Assert.Equal("受入 太郎", frm2.txtBoughtCutomerName.Text)
            Assert.Equal("500,000", frm2.txtBoughtPrice.Text)
            Assert.False(frm2.ChkFlg1.Checked)
            frm2.Hide()
        End Using
    End Sub

End Class
