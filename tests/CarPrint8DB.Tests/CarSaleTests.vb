Imports System.Windows.Forms
Imports Xunit
Imports CarPrint8DB
Imports CarPrint8DB.MjVariable

''' <summary>The car-sale data form faMain and what it opens, reached from the main menu as the user does.</summary>
Public Class CarSaleTests

    Friend Shared Function Ctl(ByVal frm As Form, ByVal name As String) As Control
        Return frm.Controls.Find(name, True)(0)
    End Function

    Friend Shared Function Steps(ParamArray acts As Action(Of Form)()) As Queue(Of Action(Of Form))
        Return New Queue(Of Action(Of Form))(acts)
    End Function

    Friend Shared Function Scalar(ByVal mdb As String, ByVal sql As String) As Object
        Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & mdb)
            cn.Open()
            Using cmd As New Mono.Data.Sqlite.SqliteCommand(sql, cn)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>Btn1_01 → faMain: a customer and a car price typed in and saved; opened again by its number, it shows them.</summary>
    <Fact>
    Public Sub EstimateSavedFromTheMenuIsReadBack()
        Using m As New MenuFolder(), dlg As New Dialogs()
            Dim f As faMainMenu = m.ShowMenu()
            Try
                dlg.Steps("faMain") = Steps(
                    Sub(frm)
                        Ctl(frm, "txtCustomerName").Text = "山田太郎"
                        Ctl(frm, "txtSharyoHontaiKakaku").Text = "1,000,000"
                        Dialogs.Click(Ctl(frm, "CmdSave"))
                    End Sub,
                    Sub(frm) Dialogs.Click(Ctl(frm, "CmdExit")))
                MenuFolder.Press(f.Btn1_01)
                Dim mdb As String = IO.Path.Combine(m.DataDir, "AllData.mdb")
                Assert.Equal("山田太郎", Scalar(mdb, "SELECT CutomerName FROM TblDtShahanMain WHERE OrderNo = 1"))
                Assert.Equal(1000000.0, CDbl(Scalar(mdb, "SELECT SharyoHontaiKin FROM TblDtShahanMain WHERE OrderNo = 1")))
                Assert.True(f.Visible)

                ' opened again for that number, as the data list opens it (mode 3)
                Dim seen As String = ""
                dlg.Steps("faMain") = Steps(Sub(frm)
                                                seen = Ctl(frm, "txtCustomerName").Text & "|" & Ctl(frm, "txtSharyoHontaiKakaku").Text
                                                Dialogs.Click(Ctl(frm, "CmdExit"))
                                            End Sub)
                ComMjVariable.PubStrSelectIndex1 = "1"
                ComMjVariable.PubIntCtrl002 = 3
                CarPrint8DB.My.MyProject.Forms.faMain.ShowDialog()
                Assert.Equal("山田太郎|1,000,000", seen)
            Finally
                f.Close()
                f.Dispose()
            End Try
        End Using
    End Sub
    Private Shared Sub Exec(ByVal mdb As String, ByVal sql As String)
        Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & mdb)
            cn.Open()
            Using cmd As New Mono.Data.Sqlite.SqliteCommand(sql, cn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Btn1_01 → faMain → 割賦 (fKappu): 1,000,000 financed over 24 payments at the B-table rate 5.5 % (table B: the
    ''' kind S_WorkInit takes when TblMfCarEtc 100/1 holds none) gives the fee
    ''' Int(1,000,000 × 5.5 / 100) = 55,000, the regular payment Fix(1,055,000 / 24 / 100) × 100 = 43,900 and the first
    ''' payment 1,055,000 − 43,900 × 23 = 45,300; the payments start 2027/1 and end 23 months later;
    ''' closing fKappu stores them in the work area and faMain shows the principal.
    ''' (One step per modal form: faMain's step returns only after fKappu has closed.)
    ''' </summary>
    <Fact>
    Public Sub InstalmentComputedByFKappuReachesFaMain()
        Using m As New MenuFolder(), dlg As New Dialogs()
            ' the B table's first row as the instalment-fee settings store it: 24 payments, 4 bonus payments, 5.5 %
            Exec(IO.Path.Combine(m.DataDir, "AllData.mdb"), "UPDATE TblMfCarEtc SET Name1 = '24', Kingaku = 4, Suryo = 5.5 WHERE GrpCd = 102 AND DtlKey = 1")
            Dim f As faMainMenu = m.ShowMenu()
            Dim shown As String = "", onMain As String = ""
            Try
                dlg.Steps("fKappu") = Steps(
                    Sub(frm)
                        Ctl(frm, "txtPayKappuKin").Text = "1,000,000"
                        CType(Ctl(frm, "CmbPayRound"), ComboBox).SelectedIndex = 1
                        Ctl(frm, "txtPayStaDate").Text = "2027/1"
                        Dialogs.CallPrivate(frm, "Control_Leave", Ctl(frm, "txtPayStaDate"), EventArgs.Empty)   ' the user tabs on
                        shown = String.Join("|", {"txtKappuTesuryoKin", "txtPayKin1", "lblPayRound2", "txtPayKin2", "txtPayStaDate", "lblPayEndDate"}.Select(Function(n) Ctl(frm, n).Text))
                        Dialogs.Click(Ctl(frm, "CmdExit"))
                    End Sub)
                dlg.Steps("faMain") = Steps(
                    Sub(frm)
                        Ctl(frm, "txtSharyoHontaiKakaku").Text = "1,000,000"
                        Ctl(frm, "txtPayMousikomiKin").Text = "100,000"
                        Dialogs.Click(Ctl(frm, "CmdKappu"))
                        onMain = Ctl(frm, "lblPayKappuKin").Text & "|" & Ctl(frm, "lblPayTotalKin").Text
                        Dialogs.Click(Ctl(frm, "CmdExit"))
                    End Sub)
                MenuFolder.Press(f.Btn1_01)
                ' the start month in the era form (令和 9 年 1 月), the last of 24 payments 23 months later
                Assert.Equal("55,000|45,300|23|43,900|R09/01|R10/12", shown)
                Assert.Equal("1,000,000|1,100,000", onMain)     ' 割賦元金, 支払金合計 = 申込金 + 割賦元金
                Assert.Equal(55000D, MjVariable.PubDecW割賦手数料(1))
                Assert.Equal(24, MjVariable.PubIntW支払回数(1))
                Assert.Equal(5.5, MjVariable.PubDblW手数料率(1))
                Assert.Equal(43900D, MjVariable.PubDecW第2回分割支払金(1))
                Assert.Equal(23, MjVariable.PubIntW第2回分割支払回数(1))
            Finally
                f.Close()
                f.Dispose()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Btn1_02S (new order) → faMain with each sub-form as the user fills it: sale car (fSalecar), trade-in (fTradein),
    ''' an accessory line (fAccessories), a fee (fShokeihi), the instalment (fKappu, manual fee mode); saved, then opened
    ''' again as the data list opens an order (mode 4): every part comes back from the car-sale tables.
    ''' </summary>
    <Fact>
    Public Sub OrderWithAllPartsSavedIsReadBack()
        Using m As New MenuFolder(), dlg As New Dialogs()
            Dim f As faMainMenu = m.ShowMenu()
            Try
                dlg.Steps("fSalecar") = Steps(Sub(frm)
                                                  Ctl(frm, "txtCarShamei").Text = "プリウス"
                                                  Ctl(frm, "txtGrade").Text = "S"
                                                  Dialogs.Click(Ctl(frm, "CmdExit"))
                                              End Sub)
                dlg.Steps("fTradein") = Steps(Sub(frm)
                                                  Ctl(frm, "txtShidaroriCarShamei").Text = "カローラ"
                                                  Ctl(frm, "txtShitadoriCarSateigaku").Text = "300,000"
                                                  Dialogs.Click(Ctl(frm, "CmdExit"))
                                              End Sub)
                dlg.Steps("fAccessories") = Steps(Sub(frm)
                                                      Ctl(frm, "txtFuzokuhinNm_00").Text = "フロアマット"
                                                      For Each kv In {({"txtFuzokuhinUnitPrice_00", "30,000"}), ({"txtFuzokuhinSU_00", "2"})}
                                                          Ctl(frm, kv(0)).Text = kv(1)
                                                          Dialogs.CallPrivate(frm, "TextBox_Leave", Ctl(frm, kv(0)), EventArgs.Empty)   ' the user tabs on
                                                      Next
                                                      Dialogs.Click(Ctl(frm, "CmdExit"))
                                                  End Sub)
                dlg.Steps("fShokeihi") = Steps(Sub(frm)
                                                   Ctl(frm, "txtKensaTorokuHiyou").Text = "20,000"
                                                   Dialogs.Click(Ctl(frm, "CmdExit"))
                                               End Sub)
                dlg.Steps("fKappu") = Steps(Sub(frm)
                                                CType(Ctl(frm, "RbtnKappuCalckKbn2"), RadioButton).Checked = True
                                                Ctl(frm, "txtPayKappuKin").Text = "1,000,000"
                                                Ctl(frm, "txtPayRoundManual").Text = "10"
                                                Ctl(frm, "txtPayKin1").Text = "110,000"
                                                Ctl(frm, "txtPayKin2").Text = "100,000"
                                                Dialogs.Click(Ctl(frm, "CmdExit"))
                                            End Sub)
                dlg.Steps("faMain") = Steps(Sub(frm)
                                                Ctl(frm, "txtCustomerName").Text = "鈴木花子"
                                                Ctl(frm, "txtSharyoHontaiKakaku").Text = "2,000,000"
                                                For Each btn As String In {"CmdSalecar", "CmdTradein", "CmdAccessories", "CmdShokeihi", "CmdKappu", "CmdSave", "CmdExit"}
                                                    Dialogs.Click(Ctl(frm, btn))
                                                Next
                                            End Sub)
                MenuFolder.Press(f.Btn1_02S)
                Dim mdb As String = IO.Path.Combine(m.DataDir, "AllData.mdb")
                Assert.Equal("鈴木花子", Scalar(mdb, "SELECT CutomerName FROM TblDtShahanMain WHERE OrderNo = 1"))

                ' opened again for that number, as the data list opens an order (mode 4)
                MjVariable.S_WorkInit(1)
                Dim seen As String = ""
                dlg.Steps("faMain") = Steps(Sub(frm)
                                                seen = String.Join("|", {PubStr注文日付(1) <> "", PubStr車名(1), PubStr下取車名(1), PubDecW下取車査定額(1),
                                                                         PubStrFusokuhinNm(1, 0), PubStrFusokuhinMeisaiKin(1, 0), PubDecFuzokuhinKin(1),
                                                                         PubDec検査登録(1), PubIntW割賦計算区分(1), PubIntW支払回数(1), PubDecW割賦手数料(1)})
                                                Dialogs.Click(Ctl(frm, "CmdExit"))
                                            End Sub)
                ComMjVariable.PubStrSelectIndex1 = "1"
                ComMjVariable.PubIntCtrl002 = 4
                CarPrint8DB.My.MyProject.Forms.faMain.ShowDialog()
                ' 手数料 = 110,000 + 100,000 × 9 − 1,000,000 (fKappu's manual recalculation)
                Assert.Equal("True|プリウス|カローラ|300000|フロアマット|60000|60000|20000|0|10|10000", seen)
            Finally
                f.Close()
                f.Dispose()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Each estimate and order form as the user prints it: an order saved through faMain (Btn1_02S), opened again from
    ''' the data list (mode 4) and printed with one of faMain's print buttons into RptForm's viewer (PubIntReportType
    ''' 1-4; the plain-paper order in layout 1 or 2 as f_SetMargineSet's order-layout choice is saved). The viewer's pages
    ''' hold the customer's address, the total (1,000,000 + 10 % tax) and, in the evaluation version, the 評価版 banner.
    ''' </summary>
    <Theory>
    <InlineData("CmdPrintEstAE", "RbtnOrderRptType1")>   ' Rpt_EstAE02
    <InlineData("CmdPrintEstAO", "RbtnOrderRptType1")>   ' Rpt_EstAO02
    <InlineData("CmdPrintEst", "RbtnOrderRptType1")>   ' Rpt_EstHakushi1
    <InlineData("CmdPrintOrd", "RbtnOrderRptType1")>   ' Rpt_OrdHakushi1
    <InlineData("CmdPrintOrd", "RbtnOrderRptType2")>   ' Rpt_OrdHakushi2
    Public Sub SavedOrderPrintsInTheViewerWithCustomerTotalAndBanner(ByVal printButton As String, ByVal orderLayout As String)
        Using m As New MenuFolder(), dlg As New Dialogs()
            Dim f As faMainMenu = m.ShowMenu()
            Try
                dlg.Steps("f_SetMargineSet") = Steps(Sub(frm)
                                                         CType(Ctl(frm, orderLayout), RadioButton).Checked = True
                                                         Dialogs.Click(Ctl(frm, "CmdExit"))
                                                     End Sub)
                MenuFolder.Press(f.Btn2_01S)
                dlg.Steps("faMain") = Steps(Sub(frm)
                                                Ctl(frm, "txtCustomerName").Text = "山田太郎"
                                                Ctl(frm, "txtCustomerAdress1").Text = "東京都"
                                                Ctl(frm, "txtCustomerAdress2").Text = "千代田区一番町"
                                                Ctl(frm, "txtSharyoHontaiKakaku").Text = "1,000,000"
                                                Dialogs.Click(Ctl(frm, "CmdSave"))
                                                Dialogs.Click(Ctl(frm, "CmdExit"))
                                            End Sub)
                MenuFolder.Press(f.Btn1_02S)
                MjVariable.S_WorkInit(1)

                Dim pages As String = ""
                dlg.Steps("RptForm") = Steps(Sub(frm)
                                                 Dim doc = CType(frm, RptForm).Viewer1.Document
                                                 pages = String.Join(vbLf, Enumerable.Range(0, doc.Pages.Count).Select(Function(i) doc.Pages(i).Text))
                                                 frm.Close()
                                             End Sub)
                dlg.Steps("faMain") = Steps(Sub(frm)
                                                Dialogs.Click(Ctl(frm, printButton))
                                                Dialogs.Click(Ctl(frm, "CmdExit"))
                                            End Sub)
                ComMjVariable.PubStrSelectIndex1 = "1"
                ComMjVariable.PubIntCtrl002 = 4
                CarPrint8DB.My.MyProject.Forms.faMain.ShowDialog()
                Assert.Contains("東京都千代田区一番町", pages)       ' (the order forms leave the name blank for the purchaser's seal)
                Assert.Contains("1,100,000", pages)
                Assert.Contains("評価版", pages)
            Finally
                f.Close()
                f.Dispose()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' The consumption tax on the car body as faMain computes it (P_GetShohizeigaku) with the method and rounding set in
    ''' 消費税等 (Btn3_11 → f_SetTax): 外税 price × 10 %, 内税 price ÷ 110 × 10, each cut (切捨て), rounded (四捨五入)
    ''' or raised (切り上げ) to the yen.
    ''' </summary>
    <Theory>
    <InlineData(0, 0, "1,000,005", "100,000")>   ' 100,000.5 切捨て
    <InlineData(0, 1, "1,000,005", "100,001")>   ' 100,000.5 四捨五入
    <InlineData(0, 1, "1,000,004", "100,000")>   ' 100,000.4 四捨五入
    <InlineData(0, 2, "1,000,004", "100,001")>   ' 100,000.4 切り上げ
    <InlineData(1, 0, "1,100,005", "100,000")>   ' 内税 100,000.45 切捨て
    <InlineData(1, 2, "1,100,005", "100,001")>   ' 内税 100,000.45 切り上げ
    Public Sub CarBodyTaxFollowsTheTaxMethodAndRounding(ByVal method As Integer, ByVal rounding As Integer, ByVal price As String, ByVal tax As String)
        Using m As New MenuFolder(), dlg As New Dialogs()
            Dim f As faMainMenu = m.ShowMenu()
            Dim shown As String = ""
            Try
                dlg.Steps("f_SetTax") = Steps(Sub(frm)
                                                  CType(frm, f_SetTax).CmbTaxShori.SelectedIndex = method
                                                  CType(frm, f_SetTax).CmbHasuShori.SelectedIndex = rounding
                                                  Dialogs.Click(CType(frm, f_SetTax).CmdExit)
                                              End Sub)
                MenuFolder.Press(f.Btn3_11)
                dlg.Steps("faMain") = Steps(Sub(frm)
                                                Ctl(frm, "txtSharyoHontaiKakaku").Text = price
                                                Dialogs.Click(Ctl(frm, "CmdRecalc"))
                                                shown = Ctl(frm, "lblSharyoHontaiTaxKin").Text
                                                Dialogs.Click(Ctl(frm, "CmdExit"))
                                            End Sub)
                MenuFolder.Press(f.Btn1_01)
                Assert.Equal(tax, shown)
            Finally
                f.Close()
                f.Dispose()
            End Try
        End Using
    End Sub

    ''' <summary>Btn2_01S → f_SetMargineSet: a title typed in is saved on exit (CarPrn05.dat) and the estimate report prints it.</summary>
    <Fact>
    Public Sub MarginSettingsSavedByTheFormAreReadByTheReport()
        Using m As New MenuFolder(), dlg As New Dialogs()
            Dim f As faMainMenu = m.ShowMenu()
            Try
                dlg.Steps("f_SetMargineSet") = Steps(
                    Sub(frm)
                        Ctl(frm, "txtMargineSet_13").Text = "御見積書テスト"
                        Dialogs.Click(Ctl(frm, "CmdExit"))
                    End Sub)
                MenuFolder.Press(f.Btn2_01S)
                Assert.True(IO.File.Exists(m.Exe("CarPrn05.dat")))
                Dim rpt As New Rpt_EstHakushi1()
                rpt.Run()
                Assert.Contains("御見積書テスト", rpt.Document.Pages(0).Text)
            Finally
                f.Close()
                f.Dispose()
            End Try
        End Using
    End Sub

    ''' <summary>faMain's 再計算 with the 値引 box cleared: S_ReCalc_fMain(False) stops at the box instead of failing.</summary>
    <Fact>
    Public Sub RecalcWithAClearedDiscountBoxDoesNotFail()
        Using m As New MenuFolder(), dlg As New Dialogs()
            Dim f As faMainMenu = m.ShowMenu()
            Dim err As String = "not run"
            Try
                dlg.Steps("faMain") = Steps(
                    Sub(frm)
                        Ctl(frm, "txtSharyoHontaiKakaku").Text = "1,000,000"
                        Ctl(frm, "txtYobi1Money").Text = ""
                        Try
                            Dialogs.Click(Ctl(frm, "CmdRecalc"))
                            err = ""
                        Catch ex As Exception
                            err = ex.GetBaseException().GetType().Name
                        End Try
                        Dialogs.Click(Ctl(frm, "CmdExit"))
                    End Sub)
                MenuFolder.Press(f.Btn1_01)
                Assert.Equal("", err)
            Finally
                f.Close()
                f.Dispose()
            End Try
        End Using
    End Sub

    ''' <summary>Btn1_01 → faMain → the sub-form its button opens, with one step run on that form.</summary>
    Private Shared Sub OnSubForm(ByVal m As MenuFolder, ByVal dlg As Dialogs, ByVal button As String, ByVal form As String, ByVal act As Action(Of Form))
        Dim f As faMainMenu = m.ShowMenu()
        Try
            dlg.Steps(form) = Steps(act)
            dlg.Steps("faMain") = Steps(Sub(frm)
                                            Dialogs.Click(Ctl(frm, button))
                                            Dialogs.Click(Ctl(frm, "CmdExit"))
                                        End Sub)
            MenuFolder.Press(f.Btn1_01)
        Finally
            f.Close()
            f.Dispose()
        End Try
    End Sub

    ''' <summary>Calls a form's private method as its event does; an exception it lets out gives its type name.</summary>
    Private Shared Function Outcome(ByVal frm As Form, ByVal name As String, ParamArray args As Object()) As String
        Try
            Return CStr(frm.GetType().GetMethod(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(frm, args))
        Catch ex As Reflection.TargetInvocationException
            Return ex.InnerException.GetType().Name
        End Try
    End Function

    ''' <summary>
    ''' fKappu lists only the fee-table rows that have a rate. With table B's row 1 unset and row 2 at 24
    ''' payments and 5.5 %, the listed "24" takes row 2's rate: fee Int(1,000,000 × 5.5 / 100) = 55,000.
    ''' </summary>
    <Fact>
    Public Sub InstalmentCountListedAfterAnUnsetRowTakesItsOwnRate()
        Using m As New MenuFolder(), dlg As New Dialogs()
            Exec(IO.Path.Combine(m.DataDir, "AllData.mdb"), "UPDATE TblMfCarEtc SET Name1 = '24', Kingaku = 4, Suryo = 5.5 WHERE GrpCd = 102 AND DtlKey = 2")
            Dim shown As String = ""
            OnSubForm(m, dlg, "CmdKappu", "fKappu",
                      Sub(frm)
                          Ctl(frm, "txtPayKappuKin").Text = "1,000,000"
                          CType(Ctl(frm, "CmbPayRound"), ComboBox).SelectedIndex = 1
                          shown = Ctl(frm, "CmbPayRound").Text & "|" & Ctl(frm, "txtKappuTesuryoKin").Text
                          CType(frm, fKappu).S_NoLoanSetting()
                          Dialogs.Click(Ctl(frm, "CmdExit"))
                      End Sub)
            Assert.Equal("24|55,000", shown)
        End Using
    End Sub

    ''' <summary>
    ''' fKappu in manual fee mode closed by F12 while the second amount is blank (no Leave has made it 0):
    ''' the close's check (P_DataCheck) takes the blank as 0 and passes.
    ''' </summary>
    <Fact>
    Public Sub ManualInstalmentCheckTakesABlankSecondAmountAsZero()
        Using m As New MenuFolder(), dlg As New Dialogs()
            Dim checked As String = ""
            OnSubForm(m, dlg, "CmdKappu", "fKappu",
                      Sub(frm)
                          CType(Ctl(frm, "RbtnKappuCalckKbn2"), RadioButton).Checked = True
                          Ctl(frm, "txtPayKappuKin").Text = "1,000,000"
                          Ctl(frm, "txtPayRoundManual").Text = "10"
                          Ctl(frm, "txtPayKin1").Text = "1,000,000"
                          Ctl(frm, "txtPayKin2").Text = ""
                          checked = Outcome(frm, "P_DataCheck") & "|" & Ctl(frm, "txtPayKin2").Text
                          Ctl(frm, "txtPayKin2").Text = "0"
                          Dialogs.Click(Ctl(frm, "CmdExit"))
                      End Sub)
            Assert.Equal("True|0", checked)
        End Using
    End Sub

    ''' <summary>fTradein: the assessed amount cleared and left is recalculated as 0 (price after recycle 0).</summary>
    <Fact>
    Public Sub TradeInAssessedAmountClearedIsRecalculatedAsZero()
        Using m As New MenuFolder(), dlg As New Dialogs()
            Dim shown As String = ""
            OnSubForm(m, dlg, "CmdTradein", "fTradein",
                      Sub(frm)
                          Ctl(frm, "txtShitadoriCarSateigaku").Text = ""
                          shown = Outcome(frm, "Control_Leave", Ctl(frm, "txtShitadoriCarSateigaku"), EventArgs.Empty) & "|" & Ctl(frm, "lblShitadoriCarKakaku2").Text
                          Ctl(frm, "txtShitadoriCarSateigaku").Text = "0"
                          Dialogs.Click(Ctl(frm, "CmdExit"))
                      End Sub)
            Assert.Equal("|0", shown)
        End Using
    End Sub

    ''' <summary>
    ''' fShokeihi: a trade-in fee box left blank and a default button (軽自動車) pressed: the defaults
    ''' (S_KiteiSet, as the button runs it after its question) end with their failure message, no exception escapes.
    ''' </summary>
    <Fact>
    Public Sub FeeDefaultsWithABlankTradeInFeeEndWithTheirMessage()
        Using m As New MenuFolder(), dlg As New Dialogs()
            Dim escaped As String = ""
            OnSubForm(m, dlg, "CmdShokeihi", "fShokeihi",
                      Sub(frm)
                          Ctl(frm, "txtShitadoriCarSateiRyo").Text = ""
                          Try
                              CType(frm, fShokeihi).S_KiteiSet(12)
                          Catch ex As Exception
                              escaped = ex.GetType().Name
                          End Try
                          Ctl(frm, "txtShitadoriCarSateiRyo").Text = "0"
                          Dialogs.Click(Ctl(frm, "CmdExit"))
                      End Sub)
            Assert.Equal("", escaped)
            Assert.Contains(dlg.Messages, Function(s) s.StartsWith("既定値セットに失敗しました。"))
        End Using
    End Sub
End Class
