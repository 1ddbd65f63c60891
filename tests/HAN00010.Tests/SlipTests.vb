Imports System.Windows.Forms
Imports Xunit
Imports HAN00010

''' <summary>
''' HAN00010 販売データ：伝票の登録(F10)・読込(P_FormSet)・一覧の CSV 出力と、その下にある規則。
''' 画面は My.Forms の既定インスタンスで開く(明細・入金の画面が My.Forms.frm_Main へ書き戻すため)。
''' </summary>
<Collection("HAN00010 forms")>
Public Class SlipTests

    ''' <summary>明細設定画面(F7)の 1 行目に品名・単価・数量を入れて閉じる</summary>
    Private Shared Sub S_FillLine(ByVal InFrm As Form, ByVal InStrName As String, ByVal InStrPrice As String, ByVal InStrSuryo As String)
        ' The cast throws if the form is not frm_SubMember, which is why callers test the form's
        ' Name first.
        Dim frm As frm_SubMember = CType(InFrm, frm_SubMember)
        With frm.FpSpread1.ActiveSheet
            ' Columns 6, 7 and 9 take the name, unit price and quantity as text; the price keeps
            ' its thousands comma ("1,000"), as a user would type it.
            .Cells(0, 6).Value = InStrName
            .Cells(0, 7).Value = InStrPrice
            .Cells(0, 9).Value = InStrSuryo
        End With
        ' No button is pressed: closing the detail form is what ends the F7 dialog, and frm_Main
        ' goes on with the rows written here.
        frm.Close()
    End Sub

    ''' <summary>新規見積(ジョブ 1)を開き、明細 1 行(1,000 円 × 2)と顧客名を入れて F10 で登録する</summary>
    Private Shared Function P_RegisterEstimate(ByVal dlg As Dialogs, ByVal InStrName As String) As frm_Main
        ' Reading My.Forms.frm_Main after the form has closed gives a new instance, which is why
        ' the tests read the property again after each F12.
        Dim frm As frm_Main = Global.HAN00010.My.MyProject.Forms.frm_Main
        frm.Show()
        Application.DoEvents()
        ' OnForm has to be in place before F7, because F7 opens the detail form modally and only
        ' the Dialogs timer can fill and close it.
        dlg.OnForm = Sub(f As Form)
                         If f.Name = "frm_SubMember" Then S_FillLine(f, "オイル交換", "1,000", "2")
                     End Sub
        frm.txtCutomerName.Text = InStrName
        frm.CmdFkey7.PerformClick()
        ' F10 saves the slip, and Dialogs answers its 追加 message; the form stays open afterwards,
        ' so callers still read txtOrderNo and the totals from it.
        frm.CmdFkey10.PerformClick()
        Return frm
    End Function

    <Fact>
    Public Sub F10_RegistersNewSlip_AndP_FormSetReadsItBack()
        ' Job mode 1 with job 1 (new estimate) writes to TblDtOrderMain. Using disposes in reverse
        ' order, so the Dialogs timer stops before the data folder is closed and deleted.
        Using data As New DataFolder(1, 1), dlg As New Dialogs()
            Dim frm As frm_Main = P_RegisterEstimate(dlg, "販売 太郎")

            Assert.Contains("追加 しました。", dlg.Messages)
            Assert.Equal(1L, CLng(data.Scalar("SELECT COUNT(*) FROM TblDtOrderMain")))
            Dim StrOrderNo As String = data.Scalar("SELECT OrderNo FROM TblDtOrderMain").ToString()
            Assert.Equal("オイル交換", data.Scalar("SELECT HINMEI FROM TblDtOrderMember WHERE OrderNo = " & StrOrderNo).ToString())
            ' One line of 1,000 × 2 gives the tax-excluded total of 2,000.
            Assert.Equal(2000.0, CDbl(data.Scalar("SELECT TotalZeinukiGaku FROM TblDtOrderMain")))
            ' F12 closes the form; DoEvents lets the close finish before the next job opens a
            ' fresh instance.
            frm.CmdFkey12.PerformClick()
            Application.DoEvents()

            '見積変更(ジョブ 2)で同じ伝票を開く：Load が P_FormSet で読み込む
            ComMjVariable.PubInJobCtrlHAN00010 = 2
            ComMjVariable.PubStrSelectIndex1 = StrOrderNo
            ' The detail arrays in MjMyPrj are cleared, so the member count, name and quantity
            ' checked below can only come from P_FormSet's read of the saved slip, and not from
            ' what registration left behind.
            MjMyPrj.S_ClearMeisaiWork(True)
            frm = Global.HAN00010.My.MyProject.Forms.frm_Main
            frm.Show()
            Application.DoEvents()
            Assert.Equal(StrOrderNo, frm.txtOrderNo.Text)
            Assert.Equal("販売 太郎", frm.txtCutomerName.Text)
            ' The detail arrays are indexed from 1: one saved line means PubIntMemberMax 1 and
            ' element (1).
            Assert.Equal(1, MjMyPrj.PubIntMemberMax)
            Assert.Equal("オイル交換", MjMyPrj.PubStrHINMEI(1))
            Assert.Equal(2.0, MjMyPrj.PubDblSuryo(1))
            ' The total is checked against the stored value, not against a fixed number, because
            ' tax depends on the rate settings in force.
            Assert.Equal(CDbl(data.Scalar("SELECT TotalGokeiGaku FROM TblDtOrderMain")), CDbl(frm.lblTotalGokeiGaku.Text))
            frm.CmdFkey12.PerformClick()
            Application.DoEvents()
        End Using
    End Sub

    <Fact>
    Public Sub F9_DeleteSetsDeleteFlag()
        ' Job mode 2 stores slips in the Han tables, so the delete flag is read from
        ' TblDtOrderHanMain.
        Using data As New DataFolder(2, 1), dlg As New Dialogs()
            Dim frm As frm_Main = P_RegisterEstimate(dlg, "削除 花子")
            Dim StrOrderNo As String = frm.txtOrderNo.Text
            ' Dialogs answers the delete confirmation with its first button (はい). The row stays in
            ' the table, and only its DeleteFlg turns to "1".
            frm.CmdFkey9.PerformClick()      '照会モードから削除 → 確認「はい」→ 閉じる
            Assert.Equal("1", data.Scalar("SELECT DeleteFlg FROM TblDtOrderHanMain WHERE OrderNo = " & StrOrderNo).ToString())
        End Using
    End Sub

    <Fact>
    Public Sub OrderNumber_IsTheLargerOfTableMaxAndCommonKeyPlusOne()
        Using data As New DataFolder(1, 1), dlg As New Dialogs()
            ' With 120 already in the table, the new number is 121, unless the common counter
            ' already gives more. The second check shows the counter is moved to the number used,
            ' so the next slip starts from 122.
            data.Exec("INSERT INTO TblDtOrderMain (OrderNo, DeleteFlg) VALUES (120, '0')")
            Dim frm As frm_Main = P_RegisterEstimate(dlg, "採番 一郎")
            Assert.Equal("121", frm.txtOrderNo.Text)
            Assert.Equal("121", MjComTranslator.P_GetTransCommon(1, 2, 6).ToString())
            frm.CmdFkey12.PerformClick()
            Application.DoEvents()
        End Using
    End Sub

    <Fact>
    Public Sub DemoVersion_RefusesTheSlipPastTheLimit()
        Using data As New DataFolder(1, 1), dlg As New Dialogs()
            ' Slips 1 to 100 are in place before demo mode is switched on, so F10 meets a table
            ' that is already at the demo's limit.
            For i As Integer = 1 To 100
                data.Exec("INSERT INTO TblDtOrderMain (OrderNo, DeleteFlg) VALUES (" & i & ", '0')")
            Next
            ComMjVariable.PubBlnDemo = True
            Dim frm As frm_Main = P_RegisterEstimate(dlg, "評価 版子")
            ' The count stays at 100 and no 追加 message appears: the refusal happens before
            ' anything is written.
            Assert.Equal(100L, CLng(data.Scalar("SELECT COUNT(*) FROM TblDtOrderMain")))
            Assert.DoesNotContain("追加 しました。", dlg.Messages)
            ' The job mode is reset before Close, as in the other tests that close a form still
            ' holding an unsaved slip.
            ComMjVariable.PubIntJobMode = 0
            frm.Close()
            Application.DoEvents()
        End Using
    End Sub

    <Fact>
    Public Sub Discount_IsTakenFromTheTaxableAmountBeforeTax()
        Using data As New DataFolder(1, 1), dlg As New Dialogs()
            Dim frm As frm_Main = Global.HAN00010.My.MyProject.Forms.frm_Main
            frm.Show()
            Application.DoEvents()
            ' A 10% rate, tax added on top (外税) and rounding down (切捨て) are set after Show, so
            ' these are the settings in force when the totals are worked out.
            MjMyPrj.PubMyPrjDblZeiritsu = 10
            MjMyPrj.PubMyPrjIntZeishori = 0      '外税
            MjMyPrj.PubMyPrjIntHasuShori = 0     '切捨て
            dlg.OnForm = Sub(f As Form)
                             If f.Name = "frm_SubMember" Then S_FillLine(f, "部品", "1,005", "1")
                             If f.Name = "frm_SubNebiki" Then
                                 CType(f, frm_SubNebiki).txtNebikiGaku.Text = "100"
                                 CType(f, frm_SubNebiki).CmdFkey10.PerformClick()
                             End If
                         End Sub
            frm.CmdFkey7.PerformClick()
            ' Tax taken before the discount would be 1,005 × 10% = 100.5, rounded down to 100, not
            ' 90; so a tax of 90 shows that the discount comes off the taxable amount first: 905 ×
            ' 10% = 90.5, rounded down to 90.
            frm.CmdFkey3.PerformClick()          '新規入力中の F3 は値引
            '課税対象 1,005 - 100 = 905、消費税 10% 切捨て = 90、合計 995
            Assert.Equal("-100", frm.lblTotalNebiki.Text)
            Assert.Equal("905", frm.lblTotalKazeiTaishoGaku.Text)
            Assert.Equal("90", frm.lblTotalTaxGaku.Text)
            Assert.Equal("995", frm.lblTotalGokeiGaku.Text)
            ComMjVariable.PubIntJobMode = 0
            frm.Close()
            Application.DoEvents()
        End Using
    End Sub

    <Fact>
    Public Sub PaymentCompletionDate_IsSetOnlyWhenPaidInFull()
        Using data As New DataFolder(1, 1), dlg As New Dialogs()
            Dim frm As frm_Main = P_RegisterEstimate(dlg, "入金 次郎")
            Dim StrOrderNo As String = frm.txtOrderNo.Text
            Dim DblTotal As Double = CDbl(frm.lblTotalGokeiGaku.Text)
            frm.CmdFkey12.PerformClick()
            Application.DoEvents()

            '入金入力(ジョブ 7)で開き、F8 の入金画面で 2 回に分けて全額入金する
            ComMjVariable.PubInJobCtrlHAN00010 = 7
            ComMjVariable.PubStrSelectIndex1 = StrOrderNo
            frm = Global.HAN00010.My.MyProject.Forms.frm_Main
            frm.Show()
            Application.DoEvents()
            ' Each payment goes into the last row of the payment grid. The first one (1,000) is
            ' dated a week back, so the completion date checked later can be told apart from it.
            Dim DblFirst As Double = 1000
            dlg.OnForm = Sub(f As Form)
                             If f.Name = "frm_SubNyukin" Then
                                 Dim nyu As frm_SubNyukin = CType(f, frm_SubNyukin)
                                 With nyu.FpSpread1.ActiveSheet
                                     .Cells(.RowCount - 1, 0).Value = Date.Today.AddDays(-7).ToString("yyyy/MM/dd")
                                     .Cells(.RowCount - 1, 1).Value = DblFirst
                                 End With
                                 f.Close()
                             End If
                         End Sub
            frm.CmdFkey8.PerformClick()
            ' After a partial payment there is no completion date, and the paid total shows with a
            ' thousands comma.
            Assert.Equal("", frm.txtDateNyukinKanryo.Text)
            Assert.Equal("1,000", frm.lblTotalNyukinGaku.Text)

            dlg.OnForm = Sub(f As Form)
                             If f.Name = "frm_SubNyukin" Then
                                 Dim nyu As frm_SubNyukin = CType(f, frm_SubNyukin)
                                 With nyu.FpSpread1.ActiveSheet
                                     .Cells(.RowCount - 1, 0).Value = Date.Today.ToString("yyyy/MM/dd")
                                     ' The second payment is the remainder of the total, dated
                                     ' today, so paid equals total and the completion date becomes
                                     ' today's date, the second payment's date rather than the
                                     ' first's.
                                     .Cells(.RowCount - 1, 1).Value = DblTotal - DblFirst
                                 End With
                                 f.Close()
                             End If
                         End Sub
            frm.CmdFkey8.PerformClick()
            Assert.Equal(Date.Today.ToString("yyyy/MM/dd"), frm.txtDateNyukinKanryo.Text)

            'F10 で入金明細と入金完了日を登録する
            frm.CmdFkey10.PerformClick()
            ' The two payments are stored as two rows; F10 does not merge them into one.
            Assert.Equal(2L, CLng(data.Scalar("SELECT COUNT(*) FROM TblDtOrderNyukinTAN WHERE OrderNo = " & StrOrderNo)))
            Assert.Equal(Date.Today.ToString("yyyy/MM/dd"), data.Scalar("SELECT DateNyukinKanryo FROM TblDtOrderMain WHERE OrderNo = " & StrOrderNo).ToString())
            frm.CmdFkey12.PerformClick()
            Application.DoEvents()
        End Using
    End Sub

    <Fact>
    Public Sub CsvExport_WritesOrdersLinesAndPayments()
        ' outDir is disposed first, so the exported files are deleted even if an assert fails.
        Using data As New DataFolder(1, 1), dlg As New Dialogs(), outDir As New DataFolderOut()
            Dim frm As frm_Main = P_RegisterEstimate(dlg, "出力 三郎")
            frm.CmdFkey12.PerformClick()
            Application.DoEvents()

            '販売データ一覧(見積変更の一覧)：F1 表示、F8 出力で「CSV」と出力先を選ぶ
            ComMjVariable.PubStrCtrl001 = "2"
            Dim lst As ComFrmDtOrderLine = Global.HAN00010.My.MyProject.Forms.ComFrmDtOrderLine
            lst.Show()
            Application.DoEvents()
            lst.CmdFkey1.PerformClick()
            Assert.True(lst.FpSpread1.ActiveSheet.RowCount > 0)
            dlg.OnForm = Sub(f As Form)
                             If f.Name = "ComFrmEtcSelect" Then
                                 ' "1" selects CSV and Ctrl002 gives the folder. Both globals are
                                 ' written again after Close, so the list reads the values set
                                 ' here whatever the selector's closing stores.
                                 ComMjVariable.PubStrCtrl001 = "1"
                                 ComMjVariable.PubStrCtrl002 = outDir.Path
                                 f.Close()
                                 ComMjVariable.PubStrCtrl001 = "1"
                                 ComMjVariable.PubStrCtrl002 = outDir.Path
                             End If
                         End Sub
            lst.CmdFkey8.PerformClick()
            ' Only the first four characters of each name are compared, sorted: exactly one each
            ' of HanD, HanM and HanP is expected.
            Dim files As String() = IO.Directory.GetFiles(outDir.Path, "Han*.csv").Select(Function(p) IO.Path.GetFileName(p).Substring(0, 4)).OrderBy(Function(s) s).ToArray()
            Assert.Equal(New String() {"HanD", "HanM", "HanP"}, files)
            ' The CSV is read as UTF-16 (Encoding.Unicode).
            Dim StrD As String = IO.File.ReadAllText(IO.Directory.GetFiles(outDir.Path, "HanD*.csv")(0), System.Text.Encoding.Unicode)
            Assert.Contains("出力 三郎", StrD)
            lst.Close()
        End Using
    End Sub

    <Fact>
    Public Sub List_F1RefusesADataNoBelowTheIntegerRange()
        Using data As New DataFolder(1, 1), dlg As New Dialogs()
            ComMjVariable.PubStrCtrl001 = "2"
            Dim lst As ComFrmDtOrderLine = Global.HAN00010.My.MyProject.Forms.ComFrmDtOrderLine
            lst.Show()
            Application.DoEvents()
            ' -99999999999 is below Integer.MinValue (-2,147,483,648), yet F1 answers with the
            ' same "too large" message it gives for values above the range.
            lst.txtSelIndex.Text = "-99999999999"
            ' Try/Finally closes the list even if F1 throws, so the default instance does not stay
            ' open for the next test.
            Try
                lst.CmdFkey1.PerformClick()
            Finally
                lst.Close()
            End Try
            Assert.Contains("入力値が大きすぎます。", dlg.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub TradeInList_F1RefusesADataNoBelowTheIntegerRange()
        Using data As New DataFolder(1, 1), dlg As New Dialogs()
            '車販データ一覧の下取車選択(モード 21)：既定の日付のままデータNoに整数の範囲より小さい値
            ComMjVariable.PubIntCtrl002 = 21
            Dim lst As ComFrmDtShahanLine = Global.HAN00010.My.MyProject.Forms.ComFrmDtShahanLine
            lst.Show()
            Application.DoEvents()
            lst.txtSelIndex.Text = "-99999999999"
            Try
                lst.CmdFkey1.PerformClick()
            Finally
                lst.Close()
            End Try
            Assert.Contains("入力値が大きすぎます。", dlg.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub BillCancelList_F5WithUnconvertibleSearchFieldsListsAgain()
        Using data As New DataFolder(2, 401), dlg As New Dialogs()
            '請求書出力の取消(モード 401、HAN00050 から)：F1 の後にデータNoへ文字、顧客CDへ整数の範囲を超える値を入れて F5
            Dim StrToday As String = Date.Today.ToString("yyyy/MM/dd")
            ' The slip's invoice print date is set to today, so the cancel list (mode 401) has one
            ' row to tick.
            data.Exec("INSERT INTO TblDtOrderHanMain (OrderNo, BillKubun, YobiNum1, YobiNum3, DeleteFlg, DateEstimate, DateSaled, DatePrintSeikyusho, DateNyukinKanryo, TotalNyukinGaku, TotalGokeiGaku) " &
                      "VALUES (1, '0', 0, 0, '0', '" & StrToday & "', '" & StrToday & "', '" & StrToday & "', '', 0, 11000)")
            ComMjVariable.PubStrCtrl001 = "401"
            Dim lst As ComFrmDtOrderLine = Global.HAN00010.My.MyProject.Forms.ComFrmDtOrderLine
            lst.Show()
            Application.DoEvents()
            Try
                lst.CmdFkey1.PerformClick()
                ' The first row is ticked. Data No then gets text and the customer code gets a
                ' value above Integer.MaxValue (2,147,483,647), so the list that F5 rebuilds is
                ' built from fields that do not convert.
                lst.FpSpread1.ActiveSheet.Cells(0, 1).Value = True
                lst.txtSelIndex.Text = "abc"
                lst.txtSelCustCd.Text = "99999999999"
                lst.CmdFkey5.PerformClick()
                ' Zero rows and an emptied print date show that F5 cancelled the ticked slip and
                ' listed again, instead of stopping on the bad search fields.
                Assert.Equal(0, lst.FpSpread1.ActiveSheet.RowCount)
            Finally
                lst.Close()
            End Try
            Assert.Equal("", data.Scalar("SELECT DatePrintSeikyusho FROM TblDtOrderHanMain WHERE OrderNo = 1").ToString())
        End Using
    End Sub

    <Fact>
    Public Sub SalesHistory506_PaidOmitListsOnlyTheUnpaidSlips()
        Using data As New DataFolder(1, 506), dlg As New Dialogs()
            '車両管理の販売履歴(モード 506、車台番号指定)：同じ車台の売上 2 件、2 は入金あり
            Dim StrToday As String = Date.Today.ToString("yyyy/MM/dd")
            For Each IntNo As Integer In New Integer() {1, 2}
                data.Exec("INSERT INTO TblDtOrderMain (OrderNo, ShadaiBango, BillKubun, YobiNum1, YobiNum3, DeleteFlg, DateEstimate, DateSaled, DateNyukinKanryo, TotalNyukinGaku, TotalGokeiGaku) " &
                          "VALUES (" & IntNo & ", 'ABC-123', '0', 0, 0, '0', '" & StrToday & "', '" & StrToday & "', '', 0, 11000)")
            Next
            ' Slip 2 gets one payment of 5,000 against a total of 11,000, so it is only partly
            ' paid.
            data.Exec("INSERT INTO TblDtOrderNyukinTAN (OrderNo, DateNyukin, BlcNo, NyukinGaku, NyukinKbn, DeleteFlg) VALUES (2, '" & StrToday & "', 1, 5000, 1, '0')")
            ComMjVariable.PubStrCtrl001 = "506"
            ComMjVariable.PubStrSelectIndex3 = "ABC-123"
            Dim lst As ComFrmDtOrderLine = Global.HAN00010.My.MyProject.Forms.ComFrmDtOrderLine
            lst.Show()
            Application.DoEvents()
            Try
                ' Two rows are expected straight after Show, so mode 506 lists the chassis
                ' number's slips without F1.
                Assert.Equal(2, lst.FpSpread1.ActiveSheet.RowCount)
                lst.CnkNyukinSumiOmitt.Checked = True
                lst.CmdFkey1.PerformClick()
                ' Slip 2 drops out although 5,000 of 11,000 is still open, so the omit option
                ' leaves out a slip that has any payment at all.
                Assert.Equal(1, lst.FpSpread1.ActiveSheet.RowCount)
            Finally
                lst.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ListReportI_ShowsEachUnpaidAmountAndTheTotalInFull()
        Using data As New DataFolder(1, 1), dlg As New Dialogs()
            Dim frm As frm_Main = P_RegisterEstimate(dlg, "一覧 五郎")
            ' Double.ToString gives the amount without thousands commas, which is how the report
            ' prints it.
            Dim StrUnpaid As String = CDbl(data.Scalar("SELECT TotalGokeiGaku FROM TblDtOrderMain")).ToString()   '入金なし: 未入金額 = 税込合計
            frm.CmdFkey12.PerformClick()
            Application.DoEvents()

            '販売データ一覧：F1 表示、F8 出力で「販売データ一覧表Ⅰ型」を選んで F10
            ComMjVariable.PubStrCtrl001 = "2"
            Dim lst As ComFrmDtOrderLine = Global.HAN00010.My.MyProject.Forms.ComFrmDtOrderLine
            lst.Show()
            Application.DoEvents()
            lst.CmdFkey1.PerformClick()
            Dim StrReport As String = ""
            dlg.OnForm = Sub(f As Form)
                             If f.Name = "ComFrmEtcSelect" Then
                                 CType(f.Controls.Find("Rbtn1", True)(0), RadioButton).Checked = True
                                 CType(f.Controls.Find("CmdFkey10", True)(0), Button).PerformClick()
                             ElseIf f.Name = "ComRptDtOrderLineForm" Then
                                 ' The text of all pages is joined with line feeds, so it can be
                                 ' split into lines below.
                                 StrReport = String.Join(vbLf, CType(f, ComRptDtOrderLineForm).Viewer1.Document.Pages.Select(Function(p) p.Text))
                                 f.Close()
                             End If
                         End Sub
            lst.CmdFkey8.PerformClick()
            '未入金額 (書式なしで印字) は伝票の行と合計行に全額で出る
            Assert.Equal(2, StrReport.Split(ChrW(10)).Count(Function(l) l = StrUnpaid))
            lst.Close()
        End Using
    End Sub

    <Fact>
    Public Sub PrintEstimate_BuildsTheReportDataForTheSlip()
        Using data As New DataFolder(1, 1), dlg As New Dialogs()
            Dim frm As frm_Main = P_RegisterEstimate(dlg, "印刷 四郎")
            Dim StrOrderNo As String = frm.txtOrderNo.Text
            dlg.OnForm = Sub(f As Form)
                             If f.Name = "frmSelectRptHHK" Then
                                 '最初の出力ボタン(宛名・日付の組合せ)で印刷する
                                 For Each StrBtn As String In New String() {"Btn01", "Btn02", "Btn03", "Btn04", "Btn05", "Btn06"}
                                     Dim btn As Button = CType(f.Controls.Find(StrBtn, True)(0), Button)
                                     If btn.Visible Then btn.PerformClick() : Exit For
                                 Next
                             End If
                         End Sub
            frm.mPrintEstimate1.PerformClick()
            ' The report data is read from the TEMP working copy that DataFolder set up, opened
            ' with SQLite in read-only mode.
            Dim StrTemp As String = IO.Path.Combine(data.Path, "TEMP", "TempDat1.mdb")
            Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & StrTemp & ";Read Only=True")
                cn.Open()
                Using cmd As New Mono.Data.Sqlite.SqliteCommand("SELECT CutomerName FROM TmpRptHANA4WPMain WHERE OrderNo = " & StrOrderNo, cn)
                    ' Trim removes the padding, so only the name and its honorific are compared.
                    Assert.Equal("印刷 四郎 様", Trim(Convert.ToString(cmd.ExecuteScalar())))   '宛名は敬称付きで印字幅に合わせて空白で寄せてある
                End Using
            End Using
            ComMjVariable.PubIntJobMode = 0
            frm.Close()
            Application.DoEvents()
        End Using
    End Sub

    <Fact>
    Public Sub SaleEntry_F10_BooksStockMovementForStockItems()
        Using data As New DataFolder(1, 5), dlg As New Dialogs()
            '売上入力(ジョブ 5)の新規：一覧の F3「入力」で PubStrSelectIndex2 = "11" になって開く
            ComMjVariable.PubStrSelectIndex2 = "11"
            Dim frm As frm_Main = Global.HAN00010.My.MyProject.Forms.frm_Main
            frm.Show()
            Application.DoEvents()
            dlg.OnForm = Sub(f As Form)
                             If f.Name = "frm_SubMember" Then
                                 With CType(f, frm_SubMember).FpSpread1.ActiveSheet
                                     ' The product key goes into columns 2 and 37 and 1 into
                                     ' column 27 before S_FillLine closes the form, so these
                                     ' values are in the row when it is handed back.
                                     .Cells(0, 2).Value = 501         '在庫管理する販売品
                                     .Cells(0, 37).Value = 501
                                     .Cells(0, 27).Value = 1
                                 End With
                                 S_FillLine(f, "タイヤ", "8,000", "4")
                             End If
                         End Sub
            frm.txtCutomerName.Text = "在庫 五郎"
            frm.CmdFkey7.PerformClick()
            frm.CmdFkey10.PerformClick()
            Assert.Contains("追加 しました。", dlg.Messages)
            Dim StrOrderNo As String = frm.txtOrderNo.Text
            ' The sale of 4 tyres shows up as a movement of 4 for product 501 under Kubun 503.
            Assert.Equal(4.0, CDbl(data.Scalar("SELECT SUM(IdouSu) FROM TblDtZaikoIdou WHERE IdKey = 501 AND Kubun = 503")))
            frm.CmdFkey12.PerformClick()
            Application.DoEvents()
        End Using
    End Sub

    <Fact>
    Public Sub F5_CustomerPickFillsTheCustomerFields()
        Using data As New DataFolder(1, 1), dlg As New Dialogs()
            ' Customer 7 has to exist in the master, because the customer list is only closed with
            ' its code left in PubStrSelectIndex2; code, name and 町域 are then read from the master
            ' row.
            data.Exec("INSERT INTO TblMfCustomer (CustomerCd, CutomerName, CustomerKana, PostNo, PrefName, CityName, ChoikiName, Banchi, TelNo, KbnCustomer, BillKubun, BillingCd, BillShimeDay, DeleteFlg) " &
                      "VALUES (7, '顧客 七郎', 'コキャク シチロウ', '1000001', '東京都', '千代田区', '千代田', '1-1', '03-0000-0000', '1', '1', 0, 0, '0')")
            Dim frm As frm_Main = Global.HAN00010.My.MyProject.Forms.frm_Main
            frm.Show()
            Application.DoEvents()
            dlg.OnForm = Sub(f As Form)
                             If f.Name = "ComFrmMfCustomerLine" Then
                                 ComMjVariable.PubStrSelectIndex2 = "7"      '一覧で選んだ顧客コード
                                 f.Close()
                             End If
                         End Sub
            ' F5 opens the customer list modally; the OnForm handler above stands in for choosing
            ' customer 7 in it.
            frm.CmdFkey5.PerformClick()
            Assert.Equal("7", frm.txtCustomerCd.Text)
            Assert.Equal("顧客 七郎", frm.txtCutomerName.Text)
            Assert.Equal("千代田", frm.txtChoikiName.Text)
            ComMjVariable.PubIntJobMode = 0
            frm.Close()
            Application.DoEvents()
        End Using
    End Sub

End Class




''' <summary>出力先フォルダ(テスト後に消す)</summary>
Friend NotInheritable Class DataFolderOut
    Implements IDisposable
    ''' <summary>
    ''' A GUID in the folder name keeps each instance's folder apart from other tests' folders.
    ''' </summary>
    Public ReadOnly Path As String = IO.Path.Combine(IO.Path.GetTempPath(), "han10out_" & Guid.NewGuid().ToString("N"))
    Public Sub New()
        IO.Directory.CreateDirectory(Path)
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            ' The folder and everything in it is deleted; any failure to delete is swallowed, so
            ' Dispose does not throw over the test's own result.
            IO.Directory.Delete(Path, True)
        Catch ex As Exception
        End Try
    End Sub
End Class
