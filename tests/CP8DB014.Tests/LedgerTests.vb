Option Strict Off
Imports System.Windows.Forms
Imports Xunit
Imports CP8DB014

''' <summary>
''' CP8DB014 古物台帳: 台帳データの入力・保存(F10)・読込と、受入日付の上限（使用有効期限＋1ケ月）。
''' frm_Entry は起動引数を読まないので表示して使う。その前に一覧 My.Forms.frm_Main を起動する（Load が DPI 係数を決め、
''' 入力画面の一覧画面はその大きさで開く）: Load は起動引数をプロセスのコマンド行から読み、試験のコマンド行にはタブが
''' 無いので、メインメニューの引数（1 = メンテ, 期限日付）はここで置いた値を使う（AllData / PrtData は Load が開く）。
''' </summary>
<Collection("CP8DB014 forms")>
Public Class LedgerTests

    Private Shared Function P_OpenEntry(ByVal InStrIndex As String) As frm_Entry
        ' Ctrl002 copies PubStrLimitMaxDate at call time, so a test that lowers the limit must do
        ' so before calling, as the limit test does with 2020/03/31.
        ComMjVariable.PubStrCtrl001 = "1"
        ComMjVariable.PubStrCtrl002 = ComMjVariable.PubStrLimitMaxDate
        ' Closed first, so the connections the tests use afterwards are the ones Load opens.
        ComMjOLE.S_JetMdbCloseDataMdb()
        ComMjOLE.S_JetMdbCloseDataMdbPrtData()
        ' Assigning Nothing to a My.Forms property disposes the default instance, so the next
        ' access builds a new frm_Main and its Load runs again with this test's arguments.
        Global.CP8DB014.My.MyProject.Forms.frm_Main = Nothing
        Global.CP8DB014.My.MyProject.Forms.frm_Main.Show()
        ' Shown only so that Load runs, then hidden; the entry screen is a separate New instance.
        Global.CP8DB014.My.MyProject.Forms.frm_Main.Hide()
        ComMjVariable.PubStrSelectIndex1 = InStrIndex
        Dim frm As New frm_Entry
        ' Shown modeless, so the test keeps control and drives the screen directly.
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    Private Shared Function P_Count(ByVal InStrSql As String) As Long
        Dim TypCmd As Type = GetType(ComMjOLE).Assembly.GetType("System.Data.OleDb.OleDbCommand")
        ' Counts in PrtData, where the ledger table TblDtKobutsuDaicho is queried; CLng turns the
        ' late-bound scalar into a Long.
        Dim cmd As Object = Activator.CreateInstance(TypCmd, New Object() {InStrSql, ComMjOLE.PubCnDatPrtData})
        Return CLng(cmd.ExecuteScalar())
    End Function

    <Fact>
    Public Sub LedgerEntry_PastTheLimitDate_IsRefused()
        Using data As New TestData()
            ComMjVariable.PubStrLimitMaxDate = "2020/03/31"
            Dim frm As frm_Entry = P_OpenEntry("")
            ' With the limit at 2020/03/31, a received date of 2099/01/10 is far past the limit
            ' plus one month, so the save is refused, the info label shows the error, and nothing
            ' is stored.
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

    Private Shared Function P_OpenMain() As frm_Main
        Dim frmMain As frm_Main = Global.CP8DB014.My.MyProject.Forms.frm_Main
        ' Unlike P_OpenEntry, this removes Load, so the databases are left as they are and the
        ' grid is filled by S_ListRefresh instead.
        RemoveHandler frmMain.Load, CType([Delegate].CreateDelegate(GetType(EventHandler), frmMain, "frm_Main_Load"), EventHandler)
        frmMain.ObjBlnMenteAccount = True
        frmMain.Show()
        frmMain.S_ListRefresh()
        Application.DoEvents()
        Return frmMain
    End Function

    ''' <summary>一覧（frm_Main）から: F3 で入力し F10 で保存、F1 で読み込み、F9 で削除。</summary>
    <Fact>
    Public Sub LedgerEntry_EnteredSavedReadAndDeleted_FromTheList()
        Using data As New TestData()
            Dim frm As frm_Main = P_OpenMain()
            ' Runs inside the entry screen that F3 opens: it fills the fields and saves; the price
            ' typed as 500,000 is stored as 500000.
            data.OnForm = Sub(f As Form)
                              Dim ent As frm_Entry = CType(f, frm_Entry)
                              ent.ChkFlg1.Checked = False
                              ent.txtBoughtDate.Text = "2024/05/01"
                              ent.txtCarShameiBoughtName1.Text = "カローラ"
                              ent.txtShadaiBangoBoushtNotes1.Text = "NZE161-777"
                              ent.txtBoughtCutomerName.Text = "受入 太郎"
                              ent.txtBoughtPrice.Text = "500,000"
                              TestData.Run(ent, "S_CmdF10KeyRun")
                          End Sub
            frm.CmdFkey3.PerformClick()
            Assert.Contains(data.Messages, Function(m) m.StartsWith("追加 しました。"))
            Assert.Equal(1L, P_Count("SELECT COUNT(*) FROM TblDtKobutsuDaicho WHERE BoushtNotes1 = 'NZE161-777' AND BoughtPrice = '500000'"))
            ' One grid row shows the list was refreshed after the entry screen returned.
            Assert.Equal(1, frm.DataGridView1.Rows.Count)

            '照会（F1）：保存した内容が読み込まれる
            Dim StrRead As String = Nothing
            ' Reads the loaded fields, then leaves with F12 so that the F1 click returns.
            data.OnForm = Sub(f As Form)
                              Dim ent As frm_Entry = CType(f, frm_Entry)
                              StrRead = ent.txtCarShameiBoughtName1.Text & "|" & ent.txtBoughtCutomerName.Text & "|" & ent.txtBoughtPrice.Text & "|" & ent.ChkFlg1.Checked
                              ent.CmdFkey12.PerformClick()
                          End Sub
            ' F1 and F9 act on the current row, so row 0 is made current first.
            frm.DataGridView1.CurrentCell = frm.DataGridView1.Rows(0).Cells(0)
            frm.CmdFkey1.PerformClick()
            Assert.Equal("カローラ|受入 太郎|500,000|False", StrRead)

            '削除（F9）
            frm.DataGridView1.CurrentCell = frm.DataGridView1.Rows(0).Cells(0)
            frm.CmdFkey9.PerformClick()
            Assert.Contains("削除しました。", data.Messages)
            ' Here deletion removes the row: the count drops to 0, unlike the contract screen's
            ' DeleteFlg.
            Assert.Equal(0L, P_Count("SELECT COUNT(*) FROM TblDtKobutsuDaicho"))
            Assert.Equal(0, frm.DataGridView1.Rows.Count)
            frm.Hide()
        End Using
    End Sub

    ''' <summary>台帳出力対象の入力を F10 で保存し、一覧の F8 で印刷すると台帳のページにその行が出る。</summary>
    <Fact>
    Public Sub Ledger_F8_PrintsTheMarkedEntry()
        Using data As New TestData()
            Dim ent As frm_Entry = P_OpenEntry("")
            ent.ChkFlg1.Checked = True
            ent.txtBoughtDate.Text = "2024/06/10"
            ' Leaving the field is imitated by calling the leave routine with the text box as
            ' sender; 2024 is Reiwa year 6, shown as R06, while the stored value stays 2024/06/10.
            TestData.Run(ent, "Control_LeaveProc", ent.txtBoughtDate, EventArgs.Empty)    '項目を離れると和暦表示
            Assert.Equal("R06/06/10", ent.txtBoughtDate.Text)
            ent.CmbBoughtKbn.Text = "買取"
            ent.txtCarShameiBoughtName1.Text = "プリウス"
            ent.txtShadaiBangoBoushtNotes1.Text = "ZVW30-1234"
            ent.txtBoughtCutomerName.Text = "古物 花子"
            ent.txtKakuninMethod2.Text = "運転免許証"
            TestData.Run(ent, "S_CmdF10KeyRun")
            Assert.Contains(data.Messages, Function(m) m.StartsWith("追加 しました。"))
            Assert.Equal(1L, P_Count("SELECT COUNT(*) FROM TblDtKobutsuDaicho WHERE BoughtDate = '2024/06/10'"))

            ' The list is opened after the save, so S_ListRefresh picks up the new row.
            Dim frm As frm_Main = P_OpenMain()
            Dim StrPage As String = Nothing
            data.OnForm = Sub(f As Form)
                              Try
                                  ' The page is read from the report that the list form holds, not
                                  ' from the preview form; Close in Finally lets the F8 click
                                  ' return even if reading fails.
                                  StrPage = frm.ObjRpt.Document.Pages(0).Text
                              Finally
                                  f.Close()
                              End Try
                          End Sub
            frm.CmdFkey8.PerformClick()
            Assert.NotNull(StrPage)
            Assert.Contains("プリウス", StrPage)
            Assert.Contains("ZVW30-1234", StrPage)
            Assert.Contains("古物 花子", StrPage)
            ' On the page, the era year and the month/day sit on separate lines.
            Assert.Contains("R06" & vbCrLf & "06/10", StrPage)                               '受入日付（年月日の欄）
            frm.Hide()
        End Using
    End Sub

    ''' <summary>F8（受入相手）で顧客検索を開き、顧客名で絞り込んで（F1）選んだ顧客（F5）が受入相手に入る。</summary>
    <Fact>
    Public Sub F8_CustomerSearch_FiltersAndFillsTheSeller()
        Using data As New TestData()
            ' Customers go into AllData through data.Scalar; only 501 has 山田 in its name, so the
            ' filter should leave one row.
            data.Scalar("INSERT INTO TblMfCustomer (CustomerCd, CutomerName, CustomerKana, KbnTraide, KbnCustomer, BillKubun, TelNo, DeleteFlg) VALUES (501, '山田 太郎', 'ﾔﾏﾀﾞ ﾀﾛｳ', '1', '1', '1', '03-1111-2222', '0')")
            data.Scalar("INSERT INTO TblMfCustomer (CustomerCd, CutomerName, CustomerKana, KbnTraide, KbnCustomer, BillKubun, TelNo, DeleteFlg) VALUES (502, '鈴木 次郎', 'ｽｽﾞｷ ｼﾞﾛｳ', '1', '1', '1', '03-3333-4444', '0')")
            Dim ent As frm_Entry = P_OpenEntry("")
            Dim IntRows As Integer = -1
            Dim SizList As System.Drawing.Size
            data.OnForm = Sub(f As Form)
                              Dim cus As ComFrmMfCustomerLine = CType(f, ComFrmMfCustomerLine)
                              ' The size is kept to check that the customer list opened within the
                              ' bounds tested below.
                              SizList = cus.Size
                              cus.CmbSelField1.SelectedIndex = 2                  '顧客名
                              cus.txtSelString1.Text = "山田"
                              cus.CmdFkey1.PerformClick()
                              IntRows = cus.FpSpread1.ActiveSheet.RowCount
                              ' Row 0, column 1 is made active, so F5 takes the filtered customer.
                              cus.FpSpread1.ActiveSheet.SetActiveCell(0, 1)
                              cus.CmdFkey5.PerformClick()
                          End Sub
            ent.CmdFkey8.PerformClick()
            Assert.InRange(SizList.Width, 700, 2000)
            Assert.InRange(SizList.Height, 500, 2000)
            Assert.Equal(1, IntRows)
            ' Code 501 and the name and phone of the chosen customer land in the seller fields.
            Assert.Equal("501", ent.txtBoughtCustomerCd.Text)
            Assert.Equal("山田 太郎", ent.txtBoughtCutomerName.Text)
            Assert.Equal("03-1111-2222", ent.txtBoughtTelNo.Text)
            ent.Hide()
        End Using
    End Sub

    ''' <summary>F9（郵便）で郵便番号辞書を開くと郵便番号が一覧に出て、選んだ（F5）住所が受入相手に入る。</summary>
    <Fact>
    Public Sub F9_PostcodeDictionary_ListsPostcodesAndFillsTheSellersAddress()
        Using data As New TestData()
            Dim ent As frm_Entry = P_OpenEntry("")
            Dim IntRows As Integer = -1
            data.OnForm = Sub(f As Form)
                              Dim post As ComFrmPostLine = CType(f, ComFrmPostLine)
                              ' The postcode list comes from the PostNo.mdb that TestData builds;
                              ' F5 is pressed without moving the selection, and the test expects
                              ' postcode 0600000 in 北海道.
                              IntRows = post.DataGridPostNo.Rows.Count
                              post.CmdFkey5.PerformClick()
                          End Sub
            ent.CmdFkey9.PerformClick()
            Assert.True(IntRows > 0)
            Assert.Equal("0600000|北海道", ent.txtBoughtPostNo.Text & "|" & ent.txtBoughtPrefName.Text)
            ent.Hide()
        End Using
    End Sub

    ''' <summary>F7（下取）で車販データの下取車一覧が F キーの列ごと開く。</summary>
    <Fact>
    Public Sub F7_TradeInList_OpensWithItsFunctionKeys()
        Using data As New TestData()
            Dim ent As frm_Entry = P_OpenEntry("")
            Dim RctKeys As System.Drawing.Rectangle
            Dim SizList As System.Drawing.Size
            data.OnForm = Sub(f As Form)
                              Dim lst As ComFrmDtShahanLine = CType(f, ComFrmDtShahanLine)
                              ' Panel1 holds the F-key buttons; its bounds and the client size are
                              ' kept for the check after the list closes with F12.
                              RctKeys = lst.Panel1.Bounds
                              SizList = lst.ClientSize
                              lst.CmdFkey12.PerformClick()
                          End Sub
            ent.CmdFkey7.PerformClick()
            ' The panel must be taller than 20 and end within the client area, so the keys are
            ' visible; the message shows both rectangles on failure.
            Assert.True(RctKeys.Height > 20 AndAlso RctKeys.Bottom <= SizList.Height, RctKeys.ToString() & " in " & SizList.ToString())
            ent.Hide()
        End Using
    End Sub

End Class
