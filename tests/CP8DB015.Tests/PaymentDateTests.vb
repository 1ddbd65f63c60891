Option Strict Off
Imports System.Windows.Forms
Imports Xunit
Imports CP8DB015

Public Class PaymentDateTests

    Private Const C_ORDER As String = "INSERT INTO TblDtShahanMain (OrderNo, DateOrder, CutomerName, PayGenKin, ShitadoriKakaku, PayKappuMotoKin, PayAllKin, DeleteFlg) VALUES "
    ' 受注 7: 現金 800,000 と 下取車 200,000（割賦なし）
    Private Const C_ORDER7 As String = "(7, '2026/12/01', '山田太郎', 800000, 200000, 0, 1000000, '0')"

    Private Shared ReadOnly Property List As FrmDtShahanLineCPDB15
        Get
            Return CP8DB015.My.MyProject.Forms.FrmDtShahanLineCPDB15
        End Get
    End Property

    ''' <summary>Stores the order, starts the order list and opens the order with F1 (the program's own way in).</summary>
    Private Shared Function P_Open(ByVal data As TestData, ByVal InStrOrder As String) As frm_Main
        data.Exec(C_ORDER & InStrOrder)
        List.Show()
        Application.DoEvents()
        List.CmdFkey1.PerformClick()
        Application.DoEvents()
        Return Application.OpenForms.OfType(Of frm_Main)().Single()
    End Function

    ''' <summary>F10 of the payment screen, and what it stored.</summary>
    Private Shared Function P_F10(ByVal data As TestData, ByVal frm As frm_Main) As String
        frm.CmdFkey10.PerformClick()
        Application.DoEvents()
        Return P_Stored(data)
    End Function

    ''' <summary>The stored cash / trade-in / completion dates.</summary>
    Private Shared Function P_Stored(ByVal data As TestData) As String
        Return data.Scalar("SELECT IFNULL(DateGenkinNyukin, '') || '/' || IFNULL(DateShitadoriHikitori, '') || '/' || IFNULL(DateNyukinComplete, '') FROM TblDtShahanMain").ToString()
    End Function

    ''' <summary>The order list opens the payment screen with its F-key panel inside; F2, a cash date and F10 store the date
    ''' and the completion date.</summary>
    <Fact>
    Public Sub CashDate_IsStoredWithCompletionDate()
        Using data As New TestData("1", "2099/12/31")
            Dim frm As frm_Main = P_Open(data, "(7, '2026/12/01', '山田太郎', 1000000, 0, 0, 1000000, '0')")
            Assert.Equal("7", frm.txtOrderNo.Text)
            Assert.InRange(frm.Panel1.Bottom, 0, frm.ClientSize.Height)      ' the F-key panel (Mono's font autoscale, mended in Shown)
            Assert.True(frm.txtDateGenkinNyukin.ReadOnly)
            frm.CmdFkey2.PerformClick()
            Assert.False(frm.txtDateGenkinNyukin.ReadOnly)
            Assert.True(frm.txtDateKapuNyukin.ReadOnly)      ' 割賦の支払がない
            Dim StrToday As String = Format(Now, "yyyy/MM/dd")
            frm.txtDateGenkinNyukin.Text = StrToday
            Assert.Equal(StrToday & "//" & StrToday, P_F10(data, frm))
            Assert.Contains("全入金関係処理 が 完了しました。", data.Messages)
            Assert.False(frm.Visible)
            List.Close()
        End Using
    End Sub

    ''' <summary>The opened order shows its customer (post code, address in two lines, TEL, FAX: TblDtShahanSubNotes) and
    ''' its cars (car name, model, chassis number: TblDtShahanSubSaleCar; trade-in car name), and no designer text.</summary>
    <Fact>
    Public Sub OpenedOrder_ShowsCustomerAndCars()
        Using data As New TestData("1", "2099/12/31")
            data.Exec("INSERT INTO TblDtShahanSubNotes (OrderNo, CutomerPostNo, CutomerPrefName, CutomerCityName, CutomerChoikiName, CutomerBanchi, CutomerBuillName, CutomerRoomNo, CutomerTelNo, CutomerTel_FaxNo, ShitadoriCarName) " &
                      "VALUES (7, '100-0001', '東京都', '千代田区', '千代田', '1-1', '千代田ビル', '101', '03-1111-2222', '03-1111-3333', 'カローラ')")
            data.Exec("INSERT INTO TblDtShahanSubSaleCar (OrderNo, CarName, CarKindNm, ShadaiBango) VALUES (7, 'トヨタ', 'プリウス', 'ZVW30-1234567')")
            Dim frm As frm_Main = P_Open(data, C_ORDER7)
            Assert.Equal("100-0001/東京都千代田区千代田1-1/千代田ビル101/03-1111-2222/03-1111-3333", String.Join("/", frm.txtCustomerPostNo.Text, frm.txtCustomerAdress1.Text, frm.txtCustomerAdress2.Text, frm.txtCustomerTel.Text, frm.txtCustomerFax.Text))
            Assert.Equal("トヨタ/プリウス/ZVW30-1234567/カローラ", String.Join("/", frm.txtCarShamei.Text, frm.txtCarShashu.Text, frm.txtShadaiBango.Text, frm.txtTradeinCarNm.Text))
            Assert.Equal("", frm.lblInfo.Text)
            frm.Close()
            List.Close()
        End Using
    End Sub

    ''' <summary>Without the maintenance flag (argument 10 other than "1") F2 refuses the change.</summary>
    <Fact>
    Public Sub F2_RefusedWithoutMaintenanceFlag()
        Using data As New TestData("0", "2099/12/31")
            Dim frm As frm_Main = P_Open(data, C_ORDER7)
            frm.CmdFkey2.PerformClick()
            Assert.Contains("操作権限がありません。", data.Messages)
            Assert.True(frm.txtDateGenkinNyukin.ReadOnly)
            frm.Close()
            List.Close()
        End Using
    End Sub

    ''' <summary>The licence date from the command line bounds the dates (limit + 6 months): a later date is refused and nothing is stored.</summary>
    <Fact>
    Public Sub DateBeyondLicenceLimit_IsRefused()
        Using data As New TestData("1", "2000/01/01")
            Dim frm As frm_Main = P_Open(data, "(9, '1999/12/01', '佐藤', 300000, 0, 0, 300000, '0')")
            frm.CmdFkey2.PerformClick()
            frm.txtDateGenkinNyukin.Text = Format(Now, "yyyy/MM/dd")
            Assert.Equal("//", P_F10(data, frm))
            Assert.Contains(data.Messages, Function(m) m.StartsWith("認められる日付は 2000/07/01"))
            Assert.True(frm.Visible)
            frm.CmdFkey11.PerformClick()
            frm.Close()
            List.Close()
        End Using
    End Sub

    ''' <summary>F11 after a date was changed asks before the change is dropped.</summary>
    <Fact>
    Public Sub F11_AsksBeforeDroppingChangedDate()
        Using data As New TestData("1", "2099/12/31")
            Dim frm As frm_Main = P_Open(data, C_ORDER7)
            frm.CmdFkey2.PerformClick()
            frm.txtDateGenkinNyukin.Text = Format(Now, "yyyy/MM/dd")
            frm.CmdFkey11.PerformClick()
            frm.Close()
            List.Close()
            Assert.Contains("入力を中止しますか？", data.Messages)
        End Using
    End Sub

    ''' <summary>Without the licence date on the command line (argument 11) the order list stops at once.</summary>
    <Fact>
    Public Sub NoLicenceDate_ListStops()
        Using data As New TestData("1", "")
            List.Show()
            Application.DoEvents()
            Assert.Contains("引数エラー 2", data.Messages)
            Assert.False(List.Visible)
        End Using
    End Sub

    ''' <summary>The completion date is the latest of the dates due (cash and trade-in here); the order list shown again
    ''' after the update carries it.</summary>
    <Fact>
    Public Sub AllDatesGiven_LatestIsCompletion_ListShowsIt()
        Using data As New TestData("1", "2099/12/31")
            Dim StrD1 As String = Format(Now.AddDays(-2), "yyyy/MM/dd"), StrD2 As String = Format(Now.AddDays(-1), "yyyy/MM/dd")
            Dim frm As frm_Main = P_Open(data, C_ORDER7)
            frm.CmdFkey2.PerformClick()
            frm.txtDateGenkinNyukin.Text = StrD2
            frm.txtDateShitadoriHikitori.Text = StrD1
            Assert.Equal(StrD2 & "/" & StrD1 & "/" & StrD2, P_F10(data, frm))
            Assert.True(List.Visible)
            Assert.Equal(StrD2, List.DataGridView1.Rows(0).Cells("DateNyukinComplete").Value.ToString())
            List.Close()
        End Using
    End Sub

    ''' <summary>A date still missing (trade-in) leaves the completion date blank; the update reports a plain change.</summary>
    <Fact>
    Public Sub DateMissing_LeavesCompletionBlank()
        Using data As New TestData("1", "2099/12/31")
            Dim StrToday As String = Format(Now, "yyyy/MM/dd")
            Dim frm As frm_Main = P_Open(data, C_ORDER7)
            frm.CmdFkey2.PerformClick()
            frm.txtDateGenkinNyukin.Text = StrToday
            Assert.Equal(StrToday & "//", P_F10(data, frm))
            Assert.Contains("変更 しました。", data.Messages)
            List.Close()
        End Using
    End Sub

    ''' <summary>Clearing a stored date (after the confirmation) cancels the completion.</summary>
    <Fact>
    Public Sub ClearedDate_CancelsCompletion()
        Using data As New TestData("1", "2099/12/31")
            Dim StrToday As String = Format(Now, "yyyy/MM/dd")
            data.Exec(C_ORDER & "(8, '2026/12/01', '鈴木', 1000000, 0, 0, 1000000, '0')")
            data.Exec("UPDATE TblDtShahanMain SET DateGenkinNyukin='" & StrToday & "', DateNyukinComplete='" & StrToday & "'")
            List.Show()
            Application.DoEvents()
            List.CmdFkey1.PerformClick()
            Dim frm As frm_Main = Application.OpenForms.OfType(Of frm_Main)().Single()
            frm.CmdFkey2.PerformClick()
            frm.txtDateGenkinNyukin.Text = ""
            Assert.Equal("//", P_F10(data, frm))
            Assert.Contains("全入金関係処理 を 取消しました。", data.Messages)
            List.Close()
        End Using
    End Sub

    ''' <summary>While changing, the screen does not close; F11 中止 restores the stored date, and then F12 戻る returns to the list.</summary>
    <Fact>
    Public Sub ChangeMode_HoldsUntilF11_ThenF12Returns()
        Using data As New TestData("1", "2099/12/31")
            Dim frm As frm_Main = P_Open(data, C_ORDER7)
            frm.CmdFkey2.PerformClick()
            frm.txtDateGenkinNyukin.Text = Format(Now, "yyyy/MM/dd")
            frm.CmdFkey12.PerformClick()
            frm.Close()
            Application.DoEvents()
            Assert.True(frm.Visible)
            frm.CmdFkey11.PerformClick()
            Assert.Equal("", frm.txtDateGenkinNyukin.Text)
            Assert.True(frm.txtDateGenkinNyukin.ReadOnly)
            frm.CmdFkey12.PerformClick()
            Application.DoEvents()
            Assert.False(frm.Visible)
            Assert.True(List.Visible)
            Assert.Equal("//", P_Stored(data))
            List.Close()
        End Using
    End Sub

End Class
