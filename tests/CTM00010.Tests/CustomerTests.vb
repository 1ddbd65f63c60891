Option Strict Off
Imports Xunit
Imports System.Windows.Forms

''' <summary>CTM00010's customer master jobs through frm_Main's own code (F10 save, F1 read back, F9 delete).</summary>
Public Class CustomerTests

    <Fact>
    Public Sub SavedCustomerIsReadBackWithItsFields()
        Using c As New Customer()
            Dim frm = c.NewScreen()
            ' The entry mode is set through its field rather than by pressing F3; CShort is needed
            ' because reflection will not convert an Integer.
            Customer.S_Set(frm, "ObjShtEntryMode", CShort(2))       'F3 新規
            frm.txtCutomerName.Text = "山田太郎"
            frm.txtCustomerKana.Text = "ﾔﾏﾀﾞﾀﾛｳ"
            frm.txtPrefName.Text = "東京都"
            frm.txtCityName.Text = "千代田区"
            frm.txtBanchi.Text = "1-1"
            frm.txtTelNo.Text = "03-0000-0000"
            frm.txtE_Mail1.Text = "taro"
            frm.CmbBillKubun.SelectedIndex = 1                        '締め請求
            frm.ChkEtcFlg03.Checked = True
            frm.txtDate2.Text = "2020/01/02"
            ' P_Update's result converts to True on success, and exactly one row must exist
            ' afterwards.
            Assert.True(CBool(Customer.Call0(frm, "P_Update")))
            Assert.Equal(1L, CLng(c.Sql("SELECT COUNT(*) FROM TblMfCustomer")))

            '次の新規は最大コード + 1
            Customer.S_Set(frm, "ObjShtEntryMode", CShort(2))
            ' The second save reuses the same field values; since the highest existing code is 1,
            ' the new row gets 1 + 1 = 2.
            Assert.True(CBool(Customer.Call0(frm, "P_Update")))
            Assert.Equal(2L, CLng(c.Sql("SELECT MAX(CustomerCd) FROM TblMfCustomer")))

            ' A second, fresh screen shows that the values come back from the database and not
            ' from controls left filled in.
            Dim frm2 = c.NewScreen()
            ' The customer code is passed as the string "1".
            Assert.True(CBool(Customer.Call0(frm2, "P_FormSet", "1")))
            Assert.Equal("1", frm2.txtCustomerCd.Text)
            Assert.Equal("山田太郎", frm2.txtCutomerName.Text)
            Assert.Equal("ﾔﾏﾀﾞﾀﾛｳ", frm2.txtCustomerKana.Text)
            Assert.Equal("1-1", frm2.txtBanchi.Text)
            Assert.Equal("03-0000-0000", frm2.txtTelNo.Text)
            Assert.Equal("taro", frm2.txtE_Mail1.Text)
            ' The saved billing-kind index 1 is restored as the same combo index.
            Assert.Equal(1, frm2.CmbBillKubun.SelectedIndex)
            Assert.True(frm2.ChkEtcFlg03.Checked)
            Assert.Equal("2020/01/02", frm2.txtDate2.Text)

            'F2 変更 -> F10: UPDATE
            frm2.txtCutomerName.Text = "山田次郎"
            ' Mode 3 changes an existing row, so the name of customer 1 is replaced and the row
            ' count stays at 2.
            Customer.S_Set(frm2, "ObjShtEntryMode", CShort(3))
            Assert.True(CBool(Customer.Call0(frm2, "P_Update")))
            Assert.Equal("山田次郎", CStr(c.Sql("SELECT CutomerName FROM TblMfCustomer WHERE CustomerCd=1")))
            Assert.Equal(2L, CLng(c.Sql("SELECT COUNT(*) FROM TblMfCustomer")))
        End Using
    End Sub

    <Fact>
    Public Sub DeleteIsRefusedWhileAnotherCustomerBillsToIt()
        Using c As New Customer()
            Dim frm = c.NewScreen()
            ' The loop saves two new customers, which get codes 1 and 2 in loop order.
            For Each StrName As String In New String() {"請求先", "支店"}
                Customer.S_Set(frm, "ObjShtEntryMode", CShort(2))
                frm.txtCutomerName.Text = StrName
                Assert.True(CBool(Customer.Call0(frm, "P_Update")))
            Next
            '2 は 1 を請求先にする（請求区分 3）
            c.Sql("UPDATE TblMfCustomer SET BillKubun='3', BillingCd=1 WHERE CustomerCd=2")
            ' Customer 1 is loaded into the screen before delete is pressed.
            Assert.True(CBool(Customer.Call0(frm, "P_FormSet", "1")))
            Customer.S_Set(frm, "ObjShtEntryMode", CShort(3))        'F2 変更中
            ' The button is given the caption and enabled state that the click handler is driven
            ' with in this test.
            frm.CmdFkey9.Text = "F9:削除"
            frm.CmdFkey9.Enabled = True
            ' The handler is invoked with the F9 button as sender; its error message box is
            ' answered by the timer, which also keeps the text.
            Customer.Call0(frm, "CmdFkey_Click", frm.CmdFkey9, EventArgs.Empty)
            Assert.Equal("エラーがあります。", frm.lblInfo.Text)
            ' The refused delete leaves DeleteFlg at "0".
            Assert.Equal("0", CStr(c.Sql("SELECT DeleteFlg FROM TblMfCustomer WHERE CustomerCd=1")))
            Assert.Contains(c.Messages, Function(m) m.Contains("請求先"))

            '請求先にしている顧客が無くなれば削除できる（論理削除）
            c.Sql("UPDATE TblMfCustomer SET DeleteFlg='1' WHERE CustomerCd=2")
            ' The customer is read again and the mode set again before the second F9.
            Assert.True(CBool(Customer.Call0(frm, "P_FormSet", "1")))
            Customer.S_Set(frm, "ObjShtEntryMode", CShort(3))
            Customer.Call0(frm, "CmdFkey_Click", frm.CmdFkey9, EventArgs.Empty)
            ' The row stays in the table with DeleteFlg "1".
            Assert.Equal("1", CStr(c.Sql("SELECT DeleteFlg FROM TblMfCustomer WHERE CustomerCd=1")))
        End Using
    End Sub

    <Fact>
    Public Sub NewCustomerTakesTheDefaultsSavedInSetInitial()
        Using c As New Customer()
            '各種設定 → 新規作成初期値設定: 顧客区分 = 法人, 請求区分 = 請求先指定 を F10 で記憶
            Dim frmInit As New CTM00010.frmSetInitial
            ' The form is shown so its Load runs and fills the combos before the indices are
            ' chosen.
            frmInit.Show()
            frmInit.CmbKbnCustomer.SelectedIndex = 1
            frmInit.CmbBillKubun.SelectedIndex = 2
            ' F10 stores the chosen defaults; the form is then closed and is not used again.
            Customer.Call0(frmInit, "CmdFkey_Click", frmInit.CmdFkey10, EventArgs.Empty)
            frmInit.Close()

            'F3 新規
            Dim frm = c.NewScreen()
            Customer.S_Set(frm, "ObjBlnMenteAccount", True)
            Customer.Call0(frm, "CmdFkey_Click", frm.CmdFkey3, EventArgs.Empty)
            ' The stored indices 1 and 2 reach the new customer screen, while the trading-kind
            ' combo, which was not set, stays at index 0.
            Assert.Equal(1, frm.CmbKbnCustomer.SelectedIndex)
            Assert.Equal(2, frm.CmbBillKubun.SelectedIndex)
            Assert.Equal(0, frm.CmbKbnTraide.SelectedIndex)
        End Using
    End Sub

    <Fact>
    Public Sub SalesHistoryMenuStartsHAN00010WithTheCustomer()
        Using c As New Customer()
            'HAN00010.exe の代わりに、引数を CP8DB011_LOG.TXT に書くだけの CP8DB011 の stand-in を置く
            IO.File.Copy(IO.Path.GetFullPath(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(CTM00010.frm_Main).Assembly.Location), "..", "..", "..", "bin", "CP8DB011.exe")), IO.Path.Combine(c.Path, "HAN00010.exe"))
            ' A fixed limit value is set so that the argument line the program receives can be
            ' checked exactly at the end.
            CTM00010.ComMjVariable.PubStrLimitMaxDate = "2099/12/31"
            Dim StrLog As String = IO.Path.Combine(c.Path, "CP8DB011_LOG.TXT")
            '2 = 販売管理, 4 = CP8DB (S_OtherExeStartWait shows the waiting screen again afterwards, which runs
            'its Load for the first time here: each kind gets its own screen and the exe folder again)
            For Each IntKind As Integer In New Integer() {2, 4}
                CTM00010.ComMjVariable.PubStrCurrentPath = c.Path & "\"
                ' Each pass uses a different product kind, and the two passes must write different
                ' log lines.
                CTM00010.ComMjVariable.PubIntProductOfKind = IntKind
                Dim frm = c.NewScreen()
                frm.txtCustomerCd.Text = "7"
                'マウスで選んだ時のように、開いたメニューの項目を押す。押す前から待っているメッセージ（非表示・メニューを
                '閉じる描画など）は、起動したプログラムを待つ前に処理される
                Dim IntLogged As Integer = -1
                frm.TSM_10.ShowDropDown()
                ' BeginInvoke queues the count on the UI thread, so it runs while messages are
                ' pumped during the click, before the started program writes its line; the count
                ' is 0 if no log exists yet.
                frm.TSM_10.DropDown.BeginInvoke(New Action(Sub() IntLogged = If(IO.File.Exists(StrLog), IO.File.ReadAllLines(StrLog).Length, 0)))
                frm.TSM_11Hanbairireki.PerformClick()
                ' Each menu click must add exactly one log line.
                Assert.Equal(IntLogged + 1, IO.File.ReadAllLines(StrLog).Length)
            Next

            Dim lines = IO.File.ReadAllLines(StrLog)
            Assert.Equal(2, lines.Length)
            Assert.EndsWith(vbTab & "515" & vbTab & "2099/12/31" & vbTab & "2" & vbTab & "7", lines(0))
            Assert.EndsWith(vbTab & "505" & vbTab & "2099/12/31" & vbTab & "1" & vbTab & "7", lines(1))
            ' A launch line has 13 tab-separated fields.
            Assert.Equal(13, lines(0).Split(CChar(vbTab)).Length)
        End Using
    End Sub

    <Fact>
    Public Sub TextImportAddsTheCustomerAndClosesTheForm()
        Using c As New Customer()
            Dim StrFile As String = IO.Path.Combine(c.Path, "cust.txt")
            ' The file has a header line of five column codes, then one data line with code 5 and
            ' a name; it is written in Shift-JIS.
            IO.File.WriteAllText(StrFile, "C001" & vbTab & "C002" & vbTab & "C003" & vbTab & "C004" & vbTab & "C010" & vbCrLf &
                                          "5" & vbTab & "0" & vbTab & "0" & vbTab & "取込太郎" & vbTab & "" & vbCrLf, Text.Encoding.GetEncoding("Shift-JIS"))
            '各種設定 > 他データ取込 > テキスト顧客データ: F1 (after the file dialog) reads the file, F10 imports
            Dim frm As New CTM00010.frm_InportCust
            frm.Show()
            ' P_ReadFile is called directly with the path, so no file dialog is shown.
            Customer.Call0(frm, "P_ReadFile", StrFile)
            ' S_SetDblCodeOnSpread is called after the read and before F10, as the F1 path does.
            Customer.Call0(frm, "S_SetDblCodeOnSpread")
            Customer.Call0(frm, "CmdFkey_Click", frm.CmdFkey10, EventArgs.Empty)
            ' The final message ends with the text that announces the end, and the timer has
            ' already answered it.
            Assert.Contains(c.Messages, Function(m) m.EndsWith("終了します。"))
            Assert.Equal(1L, CLng(c.Sql("SELECT COUNT(*) FROM TblMfCustomer WHERE CutomerName = '取込太郎'")))
            ' Closing a shown, non-modal form disposes it, so IsDisposed proves that the import
            ' closed the form.
            Assert.True(frm.IsDisposed)                            'closed after its last message
        End Using
    End Sub

    <Fact>
    Public Sub TextImportReadsAnOldLayoutLineWiderThanTheHeaderList()
        Using c As New Customer()
            '見出し行の無い旧形式（1 列目から顧客コード, 取引区分, 顧客区分, 顧客名 … 10 列目が郵便番号）、見出し 84 列より多い 90 列
            Dim StrField(89) As String
            StrField(0) = "11" : StrField(1) = "0" : StrField(2) = "0" : StrField(3) = "取込一郎" : StrField(9) = "1000001"
            Dim StrFile As String = IO.Path.Combine(c.Path, "wide.txt")
            IO.File.WriteAllText(StrFile, String.Join(vbTab, StrField) & vbCrLf, Text.Encoding.GetEncoding("Shift-JIS"))
            Dim frm As New CTM00010.frm_InportCust
            frm.Show()
            ' P_ReadFile returns 1 for the single line, even though that line is wider than the
            ' header list.
            Assert.Equal(1, CInt(Customer.Call0(frm, "P_ReadFile", StrFile)))
            ' Column 3 of row 0 holds the name from the fourth field.
            Assert.Equal("取込一郎", CStr(frm.FpSpread1.ActiveSheet.Cells(0, 3).Value))
            frm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub PostcodePrefixWithOneMatchKeepsTheTypedCode()
        Using c As New Customer()
            'F3 新規で郵便番号に "100" を入れて離れる（辞書では 1000001 の 1 件だけが前方一致）: 入力はそのまま残る
            Dim frm = c.NewScreen()
            Customer.S_Set(frm, "ObjShtEntryMode", CShort(2))
            frm.txtPostNo.Text = "100"
            ' The Leave handler is invoked directly, with the postcode box as sender.
            Customer.Call0(frm, "txtPOSTNO_Leave", frm.txtPostNo, EventArgs.Empty)
            Assert.Equal("100", frm.txtPostNo.Text)
        End Using
    End Sub

    <Fact>
    Public Sub KanaIsFilledFromTheTypedName()
        Using c As New Customer()
            Dim frm = c.NewScreen()
            'Load の最後: clsTextBox1Furi = New Furigana(txtCutomerName)
            frm.GetType().GetProperty("clsTextBox1Furi", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(frm, New CTM00010.ClsComMjIMEcontrol.Furigana(frm.txtCutomerName))
            ' OnKeyPress is protected on Control, so reflection is needed to raise KeyPress on the
            ' text box as typing would.
            Dim OnKeyPress = GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            For Each ch As Char In "やまだ"
                OnKeyPress.Invoke(frm.txtCutomerName, New Object() {New KeyPressEventArgs(ch)})
            Next
            ' The hiragana typed into the name box appears as katakana in the kana box.
            Assert.Equal("ヤマダ", frm.txtCustomerKana.Text)

            '読み取り専用（照会中）なら何もしない
            frm.txtCutomerName.ReadOnly = True
            ' While the name box is read-only, one more key press leaves the kana box unchanged.
            OnKeyPress.Invoke(frm.txtCutomerName, New Object() {New KeyPressEventArgs("た"c)})
            Assert.Equal("ヤマダ", frm.txtCustomerKana.Text)
        End Using
    End Sub

End Class
