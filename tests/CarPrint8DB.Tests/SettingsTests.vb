Imports System.Windows.Forms
Imports Xunit
Imports CarPrint8DB

''' <summary>The settings forms (f_SetDefault, f_SelectFile, frmNTP), the invoice-number print setting and the stock-car list report.</summary>
Public Class SettingsTests

    Private Shared Sub Sql(ByVal mdb As String, ByVal sql As String, ByVal ParamArray values() As Object)
        Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & mdb)
            cn.Open()
            Using cmd As New Mono.Data.Sqlite.SqliteCommand(sql, cn)
                For Each v As Object In values
                    cmd.Parameters.Add(New Mono.Data.Sqlite.SqliteParameter() With {.Value = v})
                Next
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Private Shared Function PagesText(ByVal rpt As DataDynamics.ActiveReports.ActiveReport3) As String
        rpt.Run()
        Return String.Join(vbLf, Enumerable.Range(0, rpt.Document.Pages.Count).Select(Function(i) rpt.Document.Pages(i).Text))
    End Function

    ''' <summary>Btn2_10S's path (P_MyMenuControlStart "mSetEtcSetDefault") → f_SetDefault: the new/used default chosen is saved
    ''' on exit (CarPrn17.ini) and a new deal starts with it.</summary>
    <Fact>
    Public Sub DefaultSavedByTheFormIsTheNewDealsDefault()
        MenuFolder.WithMenu(
            Sub(m, f, dlg)
                dlg.Steps("f_SetDefault") = New Queue(Of Action(Of Form))({
                    Sub(frm)
                        CType(frm.Controls.Find("CmbShinChuKbnNm", True)(0), ComboBox).SelectedIndex = 1
                        Dialogs.Click(frm.Controls.Find("CmdExit", True)(0))
                    End Sub})
                Assert.True(Module1.P_MyMenuControlStart("mSetEtcSetDefault", f))
                Assert.True(IO.File.Exists(m.Exe("CarPrn17.ini")))
                MjVariable.S_WorkInit(1)
                Assert.Equal("1", MjVariable.PubStr新中区分(1))
            End Sub)
    End Sub

    ''' <summary>Btn2_01S → f_SetMargineSet: a radio choice is kept in its line of CarPrn05.dat and shown again — the A4 order's
    ''' back page "しない" (Rbtn_A4OrderNo0) is the "0" that the order reports read as a provisional order (line 25).</summary>
    <Fact>
    Public Sub RadioChoiceOfTheMarginFormIsSavedAndShownAgain()
        MenuFolder.WithMenu(
            Sub(m, f, dlg)
                Dim seen As Boolean = False
                dlg.Steps("f_SetMargineSet") = New Queue(Of Action(Of Form))({
                    Sub(frm)
                        CType(frm.Controls.Find("Rbtn_A4OrderNo0", True)(0), RadioButton).Checked = True
                        Dialogs.Click(frm.Controls.Find("CmdExit", True)(0))
                    End Sub})
                MenuFolder.Press(f.Btn2_01S)
                Assert.Equal("0", MjComTranslator.P_GetPrintMarginInfo(3).Split(CChar(vbTab))(7))
                dlg.Steps("f_SetMargineSet") = New Queue(Of Action(Of Form))({
                    Sub(frm)
                        seen = CType(frm.Controls.Find("Rbtn_A4OrderNo0", True)(0), RadioButton).Checked
                        Dialogs.Click(frm.Controls.Find("CmdExit", True)(0))
                    End Sub})
                MenuFolder.Press(f.Btn2_01S)
                Assert.True(seen)
            End Sub)
    End Sub

    ''' <summary>The invoice number (TblMfCarEtc 10/18 Name1) is printed on the car estimate only when the per-document flags
    ''' that the company-name settings (CP8DB004) save in Name2 say so: position 1 car order, position 2 car estimate.</summary>
    <Fact>
    Public Sub InvoiceNumberIsPrintedOnTheEstimateAsSet()
        MenuFolder.WithMenu(
            Sub(m, f, dlg)
                Dim mdb As String = IO.Path.Combine(m.DataDir, "AllData.mdb")
                Sql(mdb, "INSERT INTO TblMfCarEtc (GrpCd, DtlKey, Name1, Name2, DeleteFlg) VALUES (10, 18, ?, ?, '0')", "T1234567890123", "100000000")
                MjVariable.S_WorkInit(1)
                Assert.DoesNotContain("T1234567890123", PagesText(New Rpt_EstHakushi1()))
                Sql(mdb, "UPDATE TblMfCarEtc SET Name2 = ? WHERE GrpCd = 10 AND DtlKey = 18", "010000000")
                Assert.Contains("T1234567890123", PagesText(New Rpt_EstHakushi1()))
            End Sub)
    End Sub

    ''' <summary>The stock-car list run on the stock cars in AllData: its pages hold each car (name, chassis number, purchase price).</summary>
    <Fact>
    Public Sub StockCarListPagesHoldTheCars()
        MenuFolder.WithMenu(
            Sub(m, f, dlg)
                Dim ins As String = "INSERT INTO TblDtZaikoCarNew (CustCarIdKey, CarName, CarKindNm, ShadaiBango, DateShiire, ShirePrice, ShireTax, DeleteFlg) " &
                                    "VALUES (?, ?, ?, ?, ?, ?, ?, '0')"
                Sql(IO.Path.Combine(m.DataDir, "AllData.mdb"), ins, 1, "トヨタ", "カローラ", "NZE161-0001", "2026/11/02", 1100000, 100000)
                Sql(IO.Path.Combine(m.DataDir, "AllData.mdb"), ins, 2, "ホンダ", "フィット", "GK3-0002", "2026/12/01", 550000, 50000)
                ComMjVariable.PubStrCtrl001 = "2"
                ComMjVariable.PubIntCtrl002 = 1
                ComMjVariable.PubStrCtrl002 = "SELECT * FROM TblDtZaikoCarNew WHERE DeleteFlg <> '1' ORDER BY DateShiire DESC"
                Dim pages As String = PagesText(New ComRptDtZaikoCarMfLine())
                Assert.Contains("仕入車両一覧(仕入日付 新しい順)", pages)
                Assert.Contains("トヨタ カローラ", pages)
                Assert.Contains("NZE161-0001", pages)
                Assert.Contains("ホンダ フィット", pages)
                Assert.Contains("1,100,000", pages)
            End Sub)
    End Sub

    ''' <summary>f_SelectFile (mode 0): the file chosen (F1 leaves its path in lblSourceFile) is copied by F5 into the
    ''' program folder as CarPrnJB.dat, and the form closes.</summary>
    <Fact>
    Public Sub FileChosenInSelectFileLandsInTheProgramFolder()
        Using prog As New TempFolder(), src As New TempFolder(), dlg As New Dialogs()
            IO.File.WriteAllText(src.File("carprnjb.cab"), "JB2026")
            ComMjVariable.PubStrCurrentPath = prog.Dir
            ComMjVariable.PubIntControl1 = 0
            Dim sel As New f_SelectFile()
            dlg.Steps("f_SelectFile") = New Queue(Of Action(Of Form))({
                Sub(frm)
                    sel.lblSourceFile.Text = src.File("carprnjb.cab")
                    Dialogs.Click(sel.CmdBtn2)
                End Sub})
            sel.ShowDialog()
            Assert.Equal("JB2026", IO.File.ReadAllText(prog.File("CarPrnJB.dat")))
            Assert.Contains("指定したファイルを設定しました。", dlg.Messages)
        End Using
    End Sub

    ''' <summary>frmNTP: the time is fetched from the NTP server named in Environ.ini beside CP8GETNTP.dll (here one on
    ''' 127.0.0.1 answering 2020-01-02 03:04:05 UTC) into PubStrNtpDateTime, in this machine's time zone.</summary>
    <Fact>
    Public Sub NtpFormFetchesTheTimeOfTheConfiguredServer()
        Dim dllDir As String = IO.Path.GetDirectoryName(GetType(CP8GETNTP.Class1).Assembly.Location)
        Dim ini As String = IO.Path.Combine(dllDir, "Environ.ini")
        Using srv As New Net.Sockets.UdpClient(New Net.IPEndPoint(Net.IPAddress.Loopback, 0)), dlg As New Dialogs()
            Try
                IO.File.WriteAllText(ini, "[CP8GETNTP]" & vbCrLf & "NtpServer=127.0.0.1:" & CType(srv.Client.LocalEndPoint, Net.IPEndPoint).Port & vbCrLf)
                Dim server = Threading.Tasks.Task.Run(
                    Sub()
                        Dim client As New Net.IPEndPoint(Net.IPAddress.Any, 0)
                        srv.Receive(client)
                        Dim reply(47) As Byte
                        reply(0) = &H24 : reply(1) = 1      ' server mode, stratum 1
                        Dim secs As UInteger = CUInt((New DateTime(2020, 1, 2, 3, 4, 5, DateTimeKind.Utc) - New DateTime(1900, 1, 1, 0, 0, 0, DateTimeKind.Utc)).TotalSeconds)
                        Dim b() As Byte = BitConverter.GetBytes(secs)
                        Array.Reverse(b)
                        Array.Copy(b, 0, reply, 40, 4)
                        srv.Send(reply, reply.Length, client)
                    End Sub)
                ComMjVariable.PubStrCurrentPath = dllDir & "\"
                MjComNTP.PubStrNtpDateTime = ""
                Dim frm As New frmNTP()
                frm.Show()
                Dim until As DateTime = DateTime.Now.AddSeconds(10)
                Do While MjComNTP.PubStrNtpDateTime = "" AndAlso DateTime.Now < until
                    Application.DoEvents()
                    Threading.Thread.Sleep(50)
                Loop
                Assert.Equal(New DateTime(2020, 1, 2, 3, 4, 5, DateTimeKind.Utc).ToLocalTime().ToString("yyyy/MM/dd HH:mm:ss"), MjComNTP.PubStrNtpDateTime)
            Finally
                IO.File.Delete(ini)
            End Try
        End Using
    End Sub

End Class
