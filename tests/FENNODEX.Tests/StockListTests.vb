Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' F7 在庫照会: the stock list (ComFrmDtZaikoLine) and its two reports (ComRptDtZaikoLine / ComRptDtZaikoLine2).
''' </summary>
<Collection("FENNODEX forms")>
Public Class StockListTests

    ''' <summary>After a saved movement, F7 lists the product with its stock; the list's F8 shows both report types.</summary>
    <Fact>
    Public Sub F7ListsTheStock_F8PrintsBothReportTypes()
        ' F8 is run only once the stock report is open, and the report form shows two types, so
        ' one test walks the whole chain: save a movement, open the list from F7, print from the
        ' list, and switch the report type.
        Using dlg As New Dialogs(), df As New DataFolder()
            S_SeedMasters(df)
            Dim frm As FENNODEX.frm_Main = P_OpenMain()
            S_Start(frm, "2026/12/14", 4)
            S_Line(frm, 0, "101", "5")
            ' Kind 4 with 5 of product 101 is saved by F10, so the list opened later has a stock
            ' of 5 to show for 101.
            frm.CmdFkey10.PerformClick()
            Application.DoEvents()

            Dim StrStock As String = Nothing
            Dim IntPages1 As Integer = -1
            Dim IntPages2 As Integer = -1
            ' OnForm is set only after the save, so forms that open during F10 are not handed to
            ' it; from here it handles the list that F7 opens and the report that the list's F8
            ' opens.
            dlg.OnForm = Sub(f As Form)
                             If TypeOf f Is FENNODEX.ComFrmDtZaikoLine Then
                                 Dim lst As FENNODEX.ComFrmDtZaikoLine = CType(f, FENNODEX.ComFrmDtZaikoLine)
                                 lst.CmdFkey1.PerformClick()
                                 With lst.FpSpread1.ActiveSheet
                                     For r As Integer = 0 To .RowCount - 1
                                         ' Column 1 is matched against the product code and column
                                         ' 6 is read as the stock; `& ""` turns an empty cell into
                                         ' an empty string, so no cast fails.
                                         If CStr(.Cells(r, 1).Value & "") = "101" Then StrStock = CStr(.Cells(r, 6).Value & "")
                                     Next
                                 End With
                                 lst.CmdFkey8.PerformClick()             '印刷（帳票画面は下の分岐で閉じる）
                                 lst.Close()
                             ElseIf TypeOf f Is FENNODEX.ComRptDtZaikoLineForm Then
                                 Dim rpt As FENNODEX.ComRptDtZaikoLineForm = CType(f, FENNODEX.ComRptDtZaikoLineForm)
                                 ' DoEvents lets the viewer finish its document before the pages
                                 ' are counted, and again after the switch to type 2.
                                 Application.DoEvents()
                                 IntPages1 = rpt.Viewer1.Document.Pages.Count
                                 rpt.RadioButton2.Checked = True
                                 Application.DoEvents()
                                 IntPages2 = rpt.Viewer1.Document.Pages.Count
                                 rpt.Close()
                             End If
                         End Sub
            frm.CmdFkey7.PerformClick()
            Application.DoEvents()
            frm.Close()

            ' Both page counts start at -1, so a report that never opened fails these checks.
            Assert.Empty(dlg.Errors)
            Assert.Equal("5", StrStock)
            Assert.True(IntPages1 > 0, "type 1 pages")
            Assert.True(IntPages2 > 0, "type 2 pages")
        End Using
    End Sub

End Class
