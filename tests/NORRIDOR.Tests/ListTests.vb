Imports System.Reflection
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports Xunit
Imports NORRIDOR

''' <summary>NORRIDOR's own forms: the bulk-billing receivables and payments lists, the tax-rate form.</summary>
Public Class ListTests

    Private Shared Sub S_Key(ByVal frm As Form, ByVal name As String)
        ' Searches the whole control tree by name; if no control has that name, the (0) index
        ' throws.
        MenuFolder.Press(frm.Controls.Find(name, True)(0))
    End Sub

    Private Shared Function P_Call(ByVal frm As Form, ByVal name As String, ParamArray args() As Object) As Object
        ' Uses the form's runtime type, so it works for any list form; exceptions come back
        ' wrapped in TargetInvocationException, which the rollback tests unwrap.
        Return frm.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm, args)
    End Function

    ''' <summary>
    ''' Xlib entry points used only by S_XFocus.
    ''' </summary>
    <DllImport("libX11.so.6")> Private Shared Function XOpenDisplay(ByVal name As IntPtr) As IntPtr
    End Function
    <DllImport("libX11.so.6")> Private Shared Function XSetInputFocus(ByVal dpy As IntPtr, ByVal win As IntPtr, ByVal revertTo As Integer, ByVal time As IntPtr) As Integer
    End Function
    <DllImport("libX11.so.6")> Private Shared Function XCloseDisplay(ByVal dpy As IntPtr) As Integer
    End Function

    ''' <summary>Gives the X keyboard focus to a window, as a window manager does to the window it keeps active (1: back
    ''' to the pointer's window); Mono takes that window's form as Form.ActiveForm.</summary>
    Private Shared Sub S_XFocus(ByVal win As IntPtr)
        ' IntPtr.Zero opens the display named by DISPLAY; the connection is closed again right
        ' after the focus change.
        Dim dpy As IntPtr = XOpenDisplay(IntPtr.Zero)
        ' A time of zero is CurrentTime in Xlib.
        XSetInputFocus(dpy, win, 1, IntPtr.Zero)
        XCloseDisplay(dpy)
    End Sub

    <Fact>
    Public Sub ReceivablesListShowsExportsAndPrintsTheRows()
        Using m As New MenuFolder()
            Dim f = m.ShowMenu()
            Try
                ' Customer 7 with one receivables row, so F1 should list exactly one row.
                m.Sql("AllData.mdb", "INSERT INTO TblMfCustomer (CustomerCd, CutomerName, DeleteFlg) VALUES (7, '山田商店', '0')")
                m.Sql("AllData.mdb", "INSERT INTO TblDtUrikakeDataHan (CustomerCd, KonkaiTargetYYYY, KonkaiTargetMM, KonkaiMaeSeikyuKin, KonkaiNukinKin, KonkaiKurikoshiKin, KonkaiOkaiageKin, KonkaiSeikyuTaxKin, KonkaiSeikyuKin, StartZankin, DeleteFlg) VALUES (7, '2026', '11', 1000, 400, 600, 2000, 200, 2800, 0, '0')")
                Dim csv As String = m.Exe("Urikake.csv")
                ' Starts at -1, so if the list hook never runs, the row-count assertion fails.
                Dim rows As Integer = -1
                Dim printed As Boolean = False
                ' The report form is marked as printed and closed at once, so F8's print returns.
                m.OnForm("ComRptUrikakeDataLineForm") = Sub(frm)
                                                            printed = True
                                                            frm.Close()
                                                        End Sub
                ' The whole list session runs inside this hook; it runs before the menu press
                ' returns, so the assertions after the press see its results.
                m.OnForm("ComFrmDtUrikakeLine") = Sub(frm)
                                                      S_Key(frm, "CmdFkey1")                    ' F1 表示
                                                      rows = CType(frm.Controls.Find("FpSpread1", True)(0), FarPoint.Win.Spread.FpSpread).ActiveSheet.RowCount
                                                      ' Calls the export directly with the target path and
                                                      ' 0, skipping the save dialog that F7 would show.
                                                      P_Call(frm, "P_PutCsvData", csv, 0)      ' F7 after the save dialog
                                                      S_Key(frm, "CmdFkey8")                    ' F8 印刷
                                                      frm.Close()
                                                  End Sub
                MenuFolder.Press(f.BtnN2_09)
                Assert.Equal(1, rows)
                Assert.Contains("山田商店", IO.File.ReadAllText(csv, Text.Encoding.Unicode))
                Assert.True(printed)
                Assert.Equal(2, ComMjOLE.P_GetRecCountTemp1("TmpMfCustomer", ""))    ' the row and the totals row the report prints
            Finally
                f.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub PaymentsListShowsExportsAndPrintsTheRows()
        Using m As New MenuFolder()
            Dim f = m.ShowMenu()
            Try
                m.Sql("AllData.mdb", "INSERT INTO TblMfCustomer (CustomerCd, CutomerName, DeleteFlg) VALUES (7, '山田商店', '0')")
                m.Sql("AllData.mdb", "INSERT INTO TblDtUrikakeNyukinHan (CustomerCd, NyukinDay, BlcNo, NyukinGaku, JishaFutanKin, TotalKin, KasanFlg, DeleteFlg) VALUES (7, '" & Date.Today.ToString("yyyyMMdd") & "', 1, 5000, 0, 5000, '0', '0')")
                Dim csv As String = m.Exe("UrNuKn.csv")
                Dim rows As Integer = -1
                Dim refused As Integer = -1
                Dim printed As Boolean = False
                m.OnForm("ComRptUrikakeNyukinDataForm") = Sub(frm)
                                                              printed = True
                                                              frm.Close()
                                                          End Sub
                m.OnForm("ComFrmDtUrikakeNrkLine") = Sub(frm)
                                                         ' A non-numeric customer code is refused with a
                                                         ' message, and the list stays empty; refused records
                                                         ' that count.
                                                         frm.Controls.Find("txtSelString1", True)(0).Text = "abc"   ' 顧客CD (first field)
                                                         S_Key(frm, "CmdFkey1")
                                                         refused = CType(frm.Controls.Find("FpSpread1", True)(0), FarPoint.Win.Spread.FpSpread).ActiveSheet.RowCount
                                                         frm.Controls.Find("txtSelString1", True)(0).Text = ""   ' an empty keyword: no condition
                                                         S_Key(frm, "CmdFkey1")
                                                         rows = CType(frm.Controls.Find("FpSpread1", True)(0), FarPoint.Win.Spread.FpSpread).ActiveSheet.RowCount
                                                         P_Call(frm, "P_PutCsvData", csv, 0)
                                                         S_Key(frm, "CmdFkey8")
                                                         frm.Close()
                                                     End Sub
                MenuFolder.Press(f.BtnN2_10)
                Assert.Equal(0, refused)
                Assert.Contains("顧客コード で抽出する場合は 半角数値 を設定して下さい。", m.Messages)
                Assert.Equal(1, rows)
                Assert.True(printed)
                ' Commas are removed first, so 5000 matches whether the CSV writes it plainly or
                ' with a thousands separator.
                Assert.Contains("5000", IO.File.ReadAllText(csv, Text.Encoding.Unicode).Replace(",", ""))
            Finally
                f.Close()
            End Try
        End Using
    End Sub

    ''' <summary>The payments list closes itself in Load when the data database does not open (its folder is gone); its
    ''' FormClosed then runs before the search boxes were set up.</summary>
    <Fact>
    Public Sub PaymentsListClosesWhenTheDataBaseDoesNotOpen()
        Using m As New MenuFolder()
            Dim f = m.ShowMenu()
            ' The list is created directly, not through the menu, so its Load runs on Show with
            ' the data path changed below.
            Dim frm As New ComFrmDtUrikakeNrkLine()
            Dim err As Exception = Nothing
            ' Any unhandled UI-thread exception from the early close is captured here, so
            ' Assert.Null can show that Load and FormClosed did not throw.
            Dim h As New Threading.ThreadExceptionEventHandler(Sub(s, e) err = e.Exception)
            AddHandler Application.ThreadException, h
            Try
                ' The menu is already open, so only the new form sees the missing data folder.
                ComMjVariable.PubStrDataPath = m.Exe("Missing\")
                frm.Show()
                Application.DoEvents()
                Assert.Contains("データベースOPENエラー" & vbCrLf & "処理を中止します。", m.Messages)
                Assert.Null(err)
            Finally
                ' Application.ThreadException is a shared event, so the handler must be removed or
                ' it would outlive this test.
                RemoveHandler Application.ThreadException, h
                frm.Dispose()
                f.Close()
            End Try
        End Using
    End Sub

    ''' <summary>F8 印刷 of the payments list with a temp table that lacks a column the print fills: the print stops with
    ''' its message, and the temp database it opened is closed again with the transaction ended.</summary>
    <Fact>
    Public Sub PaymentsPrintRollsBackWhenAnInsertFails()
        Using m As New MenuFolder()
            Dim f = m.ShowMenu()
            Try
                m.Sql("AllData.mdb", "INSERT INTO TblDtUrikakeNyukinHan (CustomerCd, NyukinDay, BlcNo, NyukinGaku, JishaFutanKin, TotalKin, KasanFlg, DeleteFlg) VALUES (7, '" & Date.Today.ToString("yyyyMMdd") & "', 1, 5000, 0, 5000, '0', '0')")
                ' The path is relative to the data folder. Dropping a column that the print fills
                ' makes its INSERT into the temp table fail.
                m.Sql("../TEMP/TempDat1.mdb", "ALTER TABLE TmpMfCustomer DROP COLUMN FootNotes")   ' a temp table of another layout
                Dim made As Object = Nothing
                m.OnForm("ComFrmDtUrikakeNrkLine") = Sub(frm)
                                                         S_Key(frm, "CmdFkey1")
                                                         Try
                                                             ' A wrapped exception would put its message into
                                                             ' made; the test expects False, so the method itself
                                                             ' must return False after showing its message.
                                                             made = P_Call(frm, "P_MakeTmpRptUrikakeLine")   ' F8 印刷
                                                         Catch ex As TargetInvocationException
                                                             made = ex.InnerException.Message
                                                         End Try
                                                         frm.Close()
                                                     End Sub
                MenuFolder.Press(f.BtnN2_10)
                Assert.Equal(False, made)
                Assert.Contains("TmpMfCustomer INSERT 失敗 処理を中止します。", m.Messages)
                ' The open flag for the temp database is False, which shows it was closed after
                ' the failed INSERT.
                Assert.False(ComMjOLE.PubBlnOpenModeTemp1)
            Finally
                f.Close()
            End Try
        End Using
    End Sub

    ''' <summary>F8 印刷 of the receivables list with a temp table that lacks a column the print fills: the print stops
    ''' with its message and the temp database it opened is closed again.</summary>
    <Fact>
    Public Sub ReceivablesPrintRollsBackWhenAnInsertFails()
        Using m As New MenuFolder()
            Dim f = m.ShowMenu()
            Try
                m.Sql("AllData.mdb", "INSERT INTO TblDtUrikakeDataHan (CustomerCd, KonkaiTargetYYYY, KonkaiTargetMM, KonkaiMaeSeikyuKin, KonkaiNukinKin, KonkaiKurikoshiKin, KonkaiOkaiageKin, KonkaiSeikyuTaxKin, KonkaiSeikyuKin, StartZankin, DeleteFlg) VALUES (7, '2026', '11', 1000, 400, 600, 2000, 200, 2800, 0, '0')")
                ' The same failure for the receivables list, this time with a different column
                ' dropped from its temp table.
                m.Sql("../TEMP/TempDat1.mdb", "ALTER TABLE TmpMfCustomer DROP COLUMN CutomerName5")   ' a temp table of another layout
                Dim made As Object = Nothing
                m.OnForm("ComFrmDtUrikakeLine") = Sub(frm)
                                                      S_Key(frm, "CmdFkey1")
                                                      Try
                                                          made = P_Call(frm, "P_MakeTmpRptUrikakeLine")   ' F8 印刷
                                                      Catch ex As TargetInvocationException
                                                          made = ex.InnerException.Message
                                                      End Try
                                                      frm.Close()
                                                  End Sub
                MenuFolder.Press(f.BtnN2_09)
                Assert.Equal(False, made)
                Assert.Contains("TmpMfCustomer INSERT 失敗 処理を中止します。", m.Messages)
                Assert.False(ComMjOLE.PubBlnOpenModeTemp1)
            Finally
                f.Close()
            End Try
        End Using
    End Sub

    ''' <summary>The payments list's CSV export in its asking mode, over a file that is there: はい to 上書きしてよろしいですか？
    ''' writes the file.</summary>
    <Fact>
    Public Sub PaymentsCsvOverwritesAnExistingFileOnYes()
        Using m As New MenuFolder()
            Dim f = m.ShowMenu()
            Try
                m.Sql("AllData.mdb", "INSERT INTO TblDtUrikakeNyukinHan (CustomerCd, NyukinDay, BlcNo, NyukinGaku, JishaFutanKin, TotalKin, KasanFlg, DeleteFlg) VALUES (7, '" & Date.Today.ToString("yyyyMMdd") & "', 1, 5000, 0, 5000, '0', '0')")
                Dim csv As String = m.Exe("UrNuKn.csv")
                ' An existing file makes the export ask before overwriting it.
                IO.File.WriteAllText(csv, "old")
                Dim written As Object = Nothing
                m.OnForm("ComFrmDtUrikakeNrkLine") = Sub(frm)
                                                         S_Key(frm, "CmdFkey1")
                                                         written = P_Call(frm, "P_PutCsvData", csv, 0)
                                                         frm.Close()
                                                     End Sub
                MenuFolder.Press(f.BtnN2_10)
                ' A result of 1 and the payment amount in the file show that the file was
                ' overwritten after the はい answer.
                Assert.Equal(1, written)
                Assert.Contains("5000", IO.File.ReadAllText(csv, Text.Encoding.Unicode).Replace(",", ""))
            Finally
                f.Close()
            End Try
        End Using
    End Sub

    ''' <summary>The payments list's F1 key refuses a non-numeric 顧客CD while the list (itself a ShowDialog) stays the
    ''' active window: one OK closes the message, the focus is back in the box, and the list lists again.</summary>
    <Fact>
    Public Sub PaymentsListRefusalClosesWithOneOkWhileTheListIsActive()
        Using m As New MenuFolder()
            Dim f = m.ShowMenu()
            Try
                ' Customers 5 and 12 paid 5 and 12 days ago; with the start date set 7 days back,
                ' only customer 5 is in range.
                For Each d As Integer In {5, 12}                           ' customer d paid d days ago
                    m.Sql("AllData.mdb", "INSERT INTO TblDtUrikakeNyukinHan (CustomerCd, NyukinDay, BlcNo, NyukinGaku, JishaFutanKin, TotalKin, KasanFlg, DeleteFlg) VALUES (" & d & ", '" & Date.Today.AddDays(-d).ToString("yyyyMMdd") & "', 1, 1000, 0, 1000, '0', '0')")
                Next
                Dim focused As String = "", listed As String = ""
                ' Started just before F1 and stopped right after it, the timer fires only if the
                ' refusal box is still open after 5 seconds.
                Dim guard As New Timer() With {.Interval = 5000}
                AddHandler guard.Tick, Sub() S_XFocus(New IntPtr(1))   ' lets the answer through when OK did not close the box
                m.OnForm("ComFrmDtUrikakeNrkLine") = Sub(frm)
                                                         ' The list gets the X focus first, so the refusal
                                                         ' box opens while the list is the active form.
                                                         S_XFocus(frm.Handle)
                                                         frm.Controls.Find("txtSelString1", True)(0).Text = "abc"
                                                         guard.Start()
                                                         ' The KeyDown handler is invoked with F1 as a key
                                                         ' press in the list would run it.
                                                         P_Call(frm, "ComFrmDtUrikakeNrkLine_KeyDown", frm, New KeyEventArgs(Keys.F1))
                                                         guard.Stop()
                                                         focused = frm.ActiveControl.Name
                                                         frm.Controls.Find("txtSelString1", True)(0).Text = ""
                                                         frm.Controls.Find("txtDateSta", True)(0).Text = Date.Today.AddDays(-7).ToString("yyyy/MM/dd")
                                                         P_Call(frm, "ComFrmDtUrikakeNrkLine_KeyDown", frm, New KeyEventArgs(Keys.F1))
                                                         Dim sheet = CType(frm.Controls.Find("FpSpread1", True)(0), FarPoint.Win.Spread.FpSpread).ActiveSheet
                                                         ' One row, whose cell in column 8 reads 5, which
                                                         ' ties the row to the in-range payment.
                                                         listed = sheet.RowCount & ":" & sheet.Cells(0, 8).Value
                                                         frm.Close()
                                                     End Sub
                MenuFolder.Press(f.BtnN2_10)
                ' Exactly one message was recorded, so the refusal box opened once and no second
                ' box followed.
                Assert.Equal(1, m.Messages.Count)                          ' the box was answered once
                Assert.Equal("txtSelString1", focused)
                Assert.Equal("1:5", listed)
            Finally
                ' Gives the focus back to the pointer root (window 1), so focus held on the closed
                ' list does not carry into later tests.
                S_XFocus(New IntPtr(1))
                f.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub TaxFormSavesTheRateAndMethod()
        Using m As New MenuFolder()
            Dim f = m.ShowMenu()
            Try
                m.OnForm("ComFrmSetTax") = Sub(frm)
                                               ' Rate 10 with the RbtnTaxShoriUchi1 method; F10
                                               ' saves them to group 2000, key 1, which is read
                                               ' back as Suryo 10 and Kingaku 1.
                                               frm.Controls.Find("txtTaxRitsu", True)(0).Text = "10"
                                               CType(frm.Controls.Find("RbtnTaxShoriUchi1", True)(0), RadioButton).Checked = True
                                               S_Key(frm, "CmdUpdate")                      ' F10 更新
                                           End Sub
                MenuFolder.Press(f.Btn3_11S)
                Assert.Equal(10.0, CDbl(m.Sql("AllData.mdb", "SELECT Suryo FROM TblMfCarEtc WHERE GrpCd = 2000 AND DtlKey = 1")))
                Assert.Equal(1.0, CDbl(m.Sql("AllData.mdb", "SELECT Kingaku FROM TblMfCarEtc WHERE GrpCd = 2000 AND DtlKey = 1")))
            Finally
                f.Close()
            End Try
        End Using
    End Sub

End Class
