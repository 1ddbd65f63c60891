Option Strict Off
Imports System.Windows.Forms
Imports Xunit
Imports CP8DB015

Public Class PaymentDateTests

    Private Const C_ORDER As String = "INSERT INTO TblDtShahanMain (OrderNo, DateOrder, CutomerName, PayGenKin, ShitadoriKakaku, PayKappuMotoKin, PayAllKin, DeleteFlg) VALUES "

    Private Shared Function P_Open(ByVal data As TestData) As frm_Main
        Dim frmList As FrmDtShahanLineCPDB15 = CP8DB015.My.MyProject.Forms.FrmDtShahanLineCPDB15
        frmList.Show()
        Application.DoEvents()
        frmList.CmdFkey1.PerformClick()
        Application.DoEvents()
        Return Application.OpenForms.OfType(Of frm_Main)().Single()
    End Function

    ''' <summary>The order list opens the payment screen; F2, a cash date and F10 store the date and the completion date.</summary>
    <Fact>
    Public Sub CashDate_IsStoredWithCompletionDate()
        Using data As New TestData("2099/12/31")
            data.Exec(C_ORDER & "(7, '2026/12/01', '山田太郎', 1000000, 0, 0, 1000000, '0')")
            Dim frm As frm_Main = P_Open(data)
            Assert.Equal("7", frm.txtOrderNo.Text)
            Assert.True(frm.txtDateGenkinNyukin.ReadOnly)
            frm.CmdFkey2.PerformClick()
            Assert.False(frm.txtDateGenkinNyukin.ReadOnly)
            Assert.True(frm.txtDateKapuNyukin.ReadOnly)      ' 割賦の支払がない
            Dim StrToday As String = Format(Now, "yyyy/MM/dd")
            frm.txtDateGenkinNyukin.Text = StrToday
            frm.CmdFkey10.PerformClick()
            Application.DoEvents()
            Assert.Contains("全入金関係処理 が 完了しました。", data.Messages)
            Assert.Equal(StrToday, data.Scalar("SELECT DateGenkinNyukin FROM TblDtShahanMain WHERE OrderNo=7").ToString())
            Assert.Equal(StrToday, data.Scalar("SELECT DateNyukinComplete FROM TblDtShahanMain WHERE OrderNo=7").ToString())
            Assert.False(frm.Visible)
            CP8DB015.My.MyProject.Forms.FrmDtShahanLineCPDB15.Close()
        End Using
    End Sub

    ''' <summary>Without the maintenance flag (argument 10 other than "1") F2 refuses the change.</summary>
    <Fact>
    Public Sub F2_RefusedWithoutMaintenanceFlag()
        Using data As New TestData("2099/12/31")
            ComMjVariable.PubStrCtrl001 = "0"
            data.Exec(C_ORDER & "(8, '2026/12/01', '鈴木', 500000, 0, 0, 500000, '0')")
            Dim frm As frm_Main = P_Open(data)
            frm.CmdFkey2.PerformClick()
            Assert.Contains("操作権限がありません。", data.Messages)
            Assert.True(frm.txtDateGenkinNyukin.ReadOnly)
            frm.Close()
            CP8DB015.My.MyProject.Forms.FrmDtShahanLineCPDB15.Close()
        End Using
    End Sub

    ''' <summary>The licence date from the command line bounds the dates (limit + 6 months): a later date is refused and nothing is stored.</summary>
    <Fact>
    Public Sub DateBeyondLicenceLimit_IsRefused()
        Using data As New TestData("2000/01/01")
            data.Exec(C_ORDER & "(9, '1999/12/01', '佐藤', 300000, 0, 0, 300000, '0')")
            Dim frm As frm_Main = P_Open(data)
            frm.CmdFkey2.PerformClick()
            frm.txtDateGenkinNyukin.Text = Format(Now, "yyyy/MM/dd")
            frm.CmdFkey10.PerformClick()
            Application.DoEvents()
            Assert.Contains(data.Messages, Function(m) m.StartsWith("認められる日付は 2000/07/01"))
            Assert.Equal("", data.Scalar("SELECT IFNULL(DateGenkinNyukin, '') FROM TblDtShahanMain WHERE OrderNo=9").ToString())
            Assert.True(frm.Visible)
            frm.CmdFkey11.PerformClick()
            frm.Close()
            CP8DB015.My.MyProject.Forms.FrmDtShahanLineCPDB15.Close()
        End Using
    End Sub

End Class
