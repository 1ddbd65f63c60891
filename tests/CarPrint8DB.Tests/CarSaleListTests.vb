Imports System.Windows.Forms
Imports Xunit
Imports CarPrint8DB
Imports CarPrint8DB.Tests.CarSaleTests

''' <summary>
''' The car-sale list ComFrmDtShahanLine as the main menu opens it (change, copy, order from an estimate),
''' the print settings the estimate reads, and the captions of faMain and fTradein.
''' </summary>
Public Class CarSaleListTests

    Private Shared ReadOnly StrToday As String = Date.Today.ToString("yyyy/MM/dd")

    ''' <summary>A new deal typed into faMain from a menu button (Btn1_01 estimate, Btn1_02S order) and saved.</summary>
    Private Shared Sub NewDeal(ByVal dlg As Dialogs, ByVal btn As Button, ByVal customer As String, ByVal price As String)
        dlg.Steps("faMain") = Steps(Sub(frm)
                                        Ctl(frm, "txtCustomerName").Text = customer
                                        Ctl(frm, "txtSharyoHontaiKakaku").Text = price
                                        Dialogs.Click(Ctl(frm, "CmdSave"))
                                        Dialogs.Click(Ctl(frm, "CmdExit"))
                                    End Sub)
        MenuFolder.Press(btn)
    End Sub

    ''' <summary>In the list: F1 表示 with its default dates, then F5 選択 on the row of the given № (F12 when it is not listed). Returns the rows shown.</summary>
    Private Shared Function Choose(ByVal frm As Form, ByVal no As String) As Integer
        Dialogs.Click(Ctl(frm, "CmdFkey1"))
        Dim sh = CType(frm, ComFrmDtShahanLine).FpSpread1.ActiveSheet
        Dim rows As Integer = sh.RowCount
        Dim row As Integer = Enumerable.Range(0, rows).Where(Function(r) CStr(sh.Cells(r, 1).Value) = no).DefaultIfEmpty(-1).First()
        If row < 0 Then
            Dialogs.Click(Ctl(frm, "CmdFkey12"))
        Else
            sh.SetActiveCell(row, 0)
            Dialogs.Click(Ctl(frm, "CmdFkey5"))
        End If
        Return rows
    End Function

    Private Shared Function Btn(ByVal f As faMainMenu, ByVal name As String) As Button
        Return CType(Ctl(f, name), Button)
    End Function

    ''' <summary>
    ''' 車販見積データ変更 (Btn1_02, F2) and 車販注文データ変更 (Btn1_04, F4): two deals saved, the list shows both with its
    ''' default dates (the dates are kept as yyyy/MM/dd), 選択 opens №1 in faMain with its values (the date in the era form),
    ''' a change is saved, closing faMain returns to the list and F12 brings the menu back.
    ''' </summary>
    <Theory>
    <InlineData("Btn1_01", "Btn1_02")>
    <InlineData("Btn1_02S", "Btn1_04")>
    Public Sub DealChosenInTheChangeListIsChangedAndF12BringsTheMenuBack(ByVal newButton As String, ByVal listButton As String)
        MenuFolder.WithMenu(
            Sub(m, f, dlg)
                NewDeal(dlg, Btn(f, newButton), "山田太郎", "1,000,000")
                NewDeal(dlg, Btn(f, newButton), "鈴木花子", "2,000,000")
                Dim rows As Integer, seen As String = ""
                dlg.Steps("faMain") = Steps(Sub(frm)
                                                seen = String.Join("|", {"txtCustomerName", "txtSharyoHontaiKakaku", "txtDateEsimate"}.Select(Function(n) Ctl(frm, n).Text))
                                                Ctl(frm, "txtCustomerName").Text = "山田一郎"
                                                Dialogs.Click(Ctl(frm, "CmdSave"))
                                                Dialogs.Click(Ctl(frm, "CmdExit"))
                                            End Sub)
                dlg.Steps("ComFrmDtShahanLine") = Steps(Sub(frm) rows = Choose(frm, "1"), Sub(frm) Dialogs.Click(Ctl(frm, "CmdFkey12")))
                MenuFolder.Press(Btn(f, listButton))
                Dim mdb As String = IO.Path.Combine(m.DataDir, "AllData.mdb")
                Assert.Equal(2, rows)
                Assert.Equal("山田太郎|1,000,000|" & MjComStringProc.P_DateFormat2(StrToday, 2), seen)
                Assert.Equal("山田一郎", Scalar(mdb, "SELECT CutomerName FROM TblDtShahanMain WHERE OrderNo = 1"))
                Assert.Equal(StrToday, Scalar(mdb, "SELECT DateEstimate FROM TblDtShahanMain WHERE OrderNo = 1"))
                Assert.True(f.Visible)
            End Sub)
    End Sub

    ''' <summary>
    ''' 選択 in the copy lists opens faMain with the chosen deal as a new one; saved, it takes a new № with the source's
    ''' values: a copy of an estimate (Btn1_01S), an order from an estimate (Btn1_03, dated today as an order), a copy of
    ''' an order (Btn1_03S). The menu shows again afterwards.
    ''' </summary>
    <Theory>
    <InlineData("Btn1_01", "Btn1_01S", False)>
    <InlineData("Btn1_01", "Btn1_03", True)>
    <InlineData("Btn1_02S", "Btn1_03S", True)>
    Public Sub DealChosenInACopyListIsSavedAsANewNumber(ByVal newButton As String, ByVal listButton As String, ByVal isOrder As Boolean)
        MenuFolder.WithMenu(
            Sub(m, f, dlg)
                NewDeal(dlg, Btn(f, newButton), "山田太郎", "1,000,000")
                dlg.Steps("faMain") = Steps(Sub(frm)
                                                Dialogs.Click(Ctl(frm, "CmdSave"))
                                                Dialogs.Click(Ctl(frm, "CmdExit"))
                                            End Sub)
                dlg.Steps("ComFrmDtShahanLine") = Steps(Sub(frm) Choose(frm, "1"))
                MenuFolder.Press(Btn(f, listButton))
                Dim mdb As String = IO.Path.Combine(m.DataDir, "AllData.mdb")
                Assert.Equal("山田太郎|1000000", Scalar(mdb, "SELECT CutomerName || '|' || CAST(SharyoHontaiKin AS INTEGER) FROM TblDtShahanMain WHERE OrderNo = 2"))
                Assert.Equal(If(isOrder, StrToday, ""), Scalar(mdb, "SELECT DateOrder FROM TblDtShahanMain WHERE OrderNo = 2"))
                Assert.True(f.Visible)
            End Sub)
    End Sub

    ''' <summary>
    ''' 見積書・注文書出力詳細 (Btn2_01S): 見積書の印刷日 する / しない and the 新中 default 新車, then a new estimate printed on
    ''' plain paper: today's date or none, and the 新車 mark.
    ''' </summary>
    <Theory>
    <InlineData("RbtnDateOutEst0Yes", True)>
    <InlineData("RbtnDateOutEst1No", False)>
    Public Sub PrintDateOptionAndNewUsedDefaultReachANewEstimate(ByVal dateRadio As String, ByVal printsDate As Boolean)
        MenuFolder.WithMenu(
            Sub(m, f, dlg)
                Dim pages As String = ""
                dlg.Steps("f_SetMargineSet") = Steps(Sub(frm)
                                                         CType(Ctl(frm, dateRadio), RadioButton).Checked = True
                                                         CType(Ctl(frm, "CmbShinChuKbnNm"), ComboBox).SelectedIndex = 0     ' 新車
                                                         Dialogs.Click(Ctl(frm, "CmdExit"))
                                                     End Sub)
                MenuFolder.Press(f.Btn2_01S)
                dlg.Steps("RptForm") = Steps(Sub(frm)
                                                 pages = CType(frm, RptForm).Viewer1.Document.Pages(0).Text
                                                 frm.Close()
                                             End Sub)
                dlg.Steps("faMain") = Steps(Sub(frm)
                                                Dialogs.Click(Ctl(frm, "CmdPrintEst"))
                                                Dialogs.Click(Ctl(frm, "CmdExit"))
                                            End Sub)
                MenuFolder.Press(f.Btn1_01)
                Assert.Equal(printsDate, pages.Contains(MjComStringProc.P_DateFormat2(StrToday, 14)))
                Assert.Contains("◎　新　車　◎", pages)
            End Sub)
    End Sub

    Private Shared Function All(ByVal ctl As Control) As IEnumerable(Of Control)
        Return ctl.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(All(c)))
    End Function

    ''' <summary>faMain and its trade-in form fTradein (with its その他設定 menu) show captions, not control names; no field caption of fTradein is blank.</summary>
    <Fact>
    Public Sub FaMainAndTradeInShowCaptionsNotControlNames()
        MenuFolder.WithMenu(
            Sub(m, f, dlg)
                Dim named As New List(Of String), blank As Integer = -1
                Dim check = Sub(frm As Form, items As IEnumerable(Of ToolStripItem))
                                Dim names = All(frm).Select(Function(c) c.Name).Concat(items.Select(Function(i) i.Name)).ToList()
                                named.AddRange(All(frm).Where(Function(c) TypeOf c Is Label OrElse TypeOf c Is Button).Select(Function(c) c.Text) _
                                               .Concat(items.Select(Function(i) i.Text)).Where(Function(t) t <> "" AndAlso names.Contains(t)))
                            End Sub
                dlg.Steps("fTradein") = Steps(Sub(frm)
                                                  check(frm, CType(frm, fTradein).mSetEtc.DropDownItems.Cast(Of ToolStripItem)())
                                                  blank = All(frm).OfType(Of Label)().Count(Function(l) l.Visible AndAlso l.Text = "")
                                                  Dialogs.Click(Ctl(frm, "CmdExit"))
                                              End Sub)
                dlg.Steps("faMain") = Steps(Sub(frm)
                                                check(frm, New ToolStripItem() {})
                                                Dialogs.Click(Ctl(frm, "CmdTradein"))
                                                Dialogs.Click(Ctl(frm, "CmdExit"))
                                            End Sub)
                MenuFolder.Press(f.Btn1_01)
                Assert.Empty(named)
                Assert.Equal(0, blank)
            End Sub)
    End Sub
End Class
