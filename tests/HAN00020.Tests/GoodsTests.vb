Imports System.Windows.Forms
Imports Xunit

''' <summary>HAN00020 販売品マスタメンテ (販売管理: TblMfShohinHan): the jobs through the program's own handlers.</summary>
Public Class GoodsTests

    ''' <summary>
    ''' Walks one record through add, change and delete with the F keys, checking each step twice:
    ''' by the message box texts that GoodsFolder's timer collected, and by reading the table back
    ''' with Scalar.
    ''' </summary>
    <Fact>
    Public Sub NewGoodsSavedWithF10IsReadBack()
        Using d As New GoodsFolder()
            Dim f = d.Main
            d.Key(f.CmdFkey3)                                         ' F3 新規
            ' The key box is left empty; the program fills it when F10 saves the row.
            f.txtHINMEI.Text = "オイル交換"
            f.txtPRICE.Text = "3000"
            f.txtGENKA.Text = "1200"
            d.Key(f.CmdFkey10)                                        ' F10 更新
            ' The collected messages are joined with | into the failure text, so a failed run
            ' shows every box the timer answered.
            Assert.True(d.Messages.Contains("追加 しました。"), String.Join("|", d.Messages))
            ' COUNT(*) comes back from SQLite as a 64-bit integer, hence 1L; DeleteFlg = '0'
            ' checks that the new row is not flagged deleted.
            Assert.Equal(1L, d.Scalar("SELECT COUNT(*) FROM TblMfShohinHan WHERE HINMEI = 'オイル交換' AND PRICE = 3000 AND GENKA = 1200 AND DeleteFlg = '0'"))
            ' On the empty table the new row gets code "1", so the queries below can name it as
            ' IdKey = 1.
            Dim key As String = f.txtCode.Text
            Assert.Equal("1", key)
            ' F2 変更 → F10: UPDATE; F9 削除: the delete flag
            d.Key(f.CmdFkey2)
            f.txtPRICE.Text = "3500"
            d.Key(f.CmdFkey10)
            Assert.Contains("更新 しました。", d.Messages)
            ' PRICE reads back from SQLite as a Double, so it is compared with 3500.0.
            Assert.Equal(3500.0, d.Scalar("SELECT PRICE FROM TblMfShohinHan WHERE IdKey = 1"))
            ' P_FormSet is private and is reached through GoodsFolder.Call, which looks only among
            ' non-public instance methods; it reloads record 1 into the form and must return True.
            Assert.True(CBool(GoodsFolder.[Call](f, "P_FormSet", "1")))
            Assert.Equal("オイル交換", f.txtHINMEI.Text)
            d.Key(f.CmdFkey2)
            ' F9 runs in the change mode entered by the F2 just before it; any box it raises is
            ' answered with its first button by GoodsFolder's timer.
            d.Key(f.CmdFkey9)
            Assert.Contains("削除しました", d.Messages)
            ' The flag is read as text and trimmed, so a padded value still compares to "1"; the
            ' row itself stays in the table.
            Assert.Equal("1", CStr(d.Scalar("SELECT DeleteFlg FROM TblMfShohinHan WHERE IdKey = 1")).Trim())
        End Using
    End Sub

    ''' <summary>
    ''' The two rows differ only in KazeiKbn, so only the taxable one is expected to change.
    ''' </summary>
    <Fact>
    Public Sub PriceConversionOutsideTaxToInsideTax8()
        Using d As New GoodsFolder()
            ' Scalar also runs statements that return nothing; the rows are written straight into
            ' the table, so no form work is needed to set them up.
            d.Scalar("INSERT INTO TblMfShohinHan (IdKey, Grp1, HINMEI, PRICE, SP_PRICE1, SP_PRICE2, GENKA, KazeiKbn, TaxHoho, TaxRitsu, DeleteFlg) " &
                     "VALUES (1, '', '部品', 1000, 0, 0, 500, 1, 0, 8, '0')")
            d.Scalar("INSERT INTO TblMfShohinHan (IdKey, Grp1, HINMEI, PRICE, SP_PRICE1, SP_PRICE2, GENKA, KazeiKbn, TaxHoho, TaxRitsu, DeleteFlg) " &
                     "VALUES (2, '', '非課税品', 1000, 0, 0, 500, 0, 0, 8, '0')")
            ' done proves the handler ran at all; without it, a form that never opened would let
            ' the test pass silently.
            Dim done As Boolean = False
            ' GoodsFolder's timer hands the next visible modal form to this handler once and then
            ' clears OnForm, so the handler runs on that form through BeginInvoke while the menu
            ' call below is still waiting.
            d.OnForm = Sub(frm)
                           Dim c = CType(frm, HAN00020.frmChangeUnitPriceFromTax)
                           c.CmbTaxHoho1.SelectedIndex = 0            ' 外税 →
                           c.CmbTaxHoho2.SelectedIndex = 1            ' 内税 8%
                           c.Rbtn2_8.Checked = True
                           c.RbtnTaxHasuSute2_0.Checked = True        ' 切捨て
                           ' Btn_Click is the form's private handler, called with BtnGo as sender,
                           ' as a real click would pass it.
                           GoodsFolder.[Call](c, "Btn_Click", c.BtnGo, EventArgs.Empty)
                           done = True
                       End Sub
            ' The same private handler serves several menu items, telling them apart by sender;
            ' the later tests pass TSM_23_1GetGoodsTextData and TSM_22ZaikoKanriKbnChange to it.
            GoodsFolder.[Call](d.Main, "TSM_21TankaChange_Click", d.Main.TSM_21TankaChange, EventArgs.Empty)
            Assert.True(done)
            ' Worked numbers: 1000 × 1.08 = 1080 and 500 × 1.08 = 540 are whole, so the round-down
            ' option changes nothing here; GENKA is converted along with PRICE.
            Assert.Equal(1080.0, d.Scalar("SELECT PRICE FROM TblMfShohinHan WHERE IdKey = 1"))
            Assert.Equal(540.0, d.Scalar("SELECT GENKA FROM TblMfShohinHan WHERE IdKey = 1"))
            ' CLng makes the check independent of the numeric type SQLite returns for the stored
            ' value.
            Assert.Equal(1L, CLng(d.Scalar("SELECT TaxHoho FROM TblMfShohinHan WHERE IdKey = 1")))
            Assert.Equal(1000.0, d.Scalar("SELECT PRICE FROM TblMfShohinHan WHERE IdKey = 2"))   ' not taxable: left alone
        End Using
    End Sub

    ''' <summary>
    ''' Imports a tab-separated file with no header line, calling the import form's private steps in
    ''' the order F1 uses after its file dialog, then F10.
    ''' </summary>
    <Fact>
    Public Sub TextImportAddsItsRows()
        Using d As New GoodsFolder()
            ' The file lies inside the test folder, so Dispose deletes it with the rest.
            Dim StrFile As String = IO.Path.Combine(d.Path, "goods.txt")
            ' no header line: 販売品CD,分類1,分類2,品名,品名カナ,社内名称,備考,単価,原価,単位,最小販売数,数量小数桁,課税区分,内外税の別,在庫管理,並び
            IO.File.WriteAllText(StrFile, "101" & vbTab & "" & vbTab & "オイル" & vbTab & "エンジンオイル" & vbTab & "ｴﾝｼﾞﾝｵｲﾙ" & vbTab & "" & vbTab & "" & vbTab & "2000" & vbTab & "1000" & vbTab & "本" & vbTab & "1" & vbTab & "0" & vbTab & "1" & vbTab & "0" & vbTab & "0" & vbTab & "100" & vbCrLf &
                                          "102" & vbTab & "" & vbTab & "オイル" & vbTab & "ブレーキ液" & vbTab & "ﾌﾞﾚｰｷｴｷ" & vbTab & "" & vbTab & "" & vbTab & "1500" & vbTab & "800" & vbTab & "本" & vbTab & "1" & vbTab & "0" & vbTab & "1" & vbTab & "0" & vbTab & "0" & vbTab & "101" & vbCrLf,
                                 New Text.UTF8Encoding(True))
            ' -1 shows that P_ReadFile was never reached; it must become 2, one per data line,
            ' with the trailing CrLf adding no row.
            Dim IntRows As Integer = -1
            d.OnForm = Sub(frm)
                           ' F1 as CmdFkey_Click does it after the file dialog: read, mark duplicates, set the output flags
                           IntRows = CInt(GoodsFolder.[Call](frm, "P_ReadFile", StrFile, New IO.FileStream(StrFile, IO.FileMode.Open, IO.FileAccess.Read)))
                           GoodsFolder.[Call](frm, "S_SetDblCodeOnSpread")
                           GoodsFolder.[Call](frm, "S_SetOutPutCheckBox")
                           ' The second argument True makes Find search nested containers too, so
                           ' the button is found wherever it sits in the layout.
                           Dim f10 = CType(frm.Controls.Find("CmdFkey10", True)(0), Button)
                           GoodsFolder.[Call](frm, "CmdFkey_Click", f10, EventArgs.Empty)   ' F10 取込
                           ' The form is closed only if F10 left it open; closing it lets the menu
                           ' call that opened it return.
                           If frm.Visible Then frm.Close()
                       End Sub
            ' With the text-import item as sender, the shared menu handler opens the import form
            ' that OnForm drives.
            GoodsFolder.[Call](d.Main, "TSM_21TankaChange_Click", d.Main.TSM_23_1GetGoodsTextData, EventArgs.Empty)
            Assert.Equal(2, IntRows)
            ' StartsWith allows more text after the count; the 2 matches the two lines of the
            ' file.
            Assert.True(d.Messages.Exists(Function(m) m.StartsWith("販売品マスタを 2 件追加しました。")), String.Join("|", d.Messages))
            Assert.Equal(2L, d.Scalar("SELECT COUNT(*) FROM TblMfShohinHan WHERE HINMEI IN ('エンジンオイル', 'ブレーキ液')"))
            ' 単価 is the eighth column of each line, so 2000 lands in PRICE.
            Assert.Equal(2000.0, d.Scalar("SELECT PRICE FROM TblMfShohinHan WHERE HINMEI = 'エンジンオイル'"))
        End Using
    End Sub

    ''' <summary>
    ''' A header naming only some columns is read by those names, and a row without 品名 is skipped
    ''' although it has other values.
    ''' </summary>
    <Fact>
    Public Sub ImportOfAFileWithoutOptionalColumnsTakesOnlyRowsWithAName()
        Using d As New GoodsFolder()
            Dim StrFile As String = IO.Path.Combine(d.Path, "goods2.txt")
            ' header H001-H004 and H007-H009 only (販売品CD, 分類1, 分類2, 品名, 備考, 単価, 原価); 302 has no 品名, only a 備考
            IO.File.WriteAllText(StrFile, String.Join(vbTab, {"H001", "H002", "H003", "H004", "H007", "H008", "H009"}) & vbCrLf &
                                          "301" & vbTab & "" & vbTab & "オイル" & vbTab & "エンジンオイル" & vbTab & "5W-30" & vbTab & "2000" & vbTab & "1000" & vbCrLf &
                                          "302" & vbTab & "" & vbTab & "オイル" & vbTab & "" & vbTab & "備考だけ" & vbTab & "1500" & vbTab & "800" & vbCrLf &
                                          "303" & vbTab & "" & vbTab & "オイル" & vbTab & "ブレーキ液" & vbTab & "" & vbTab & "1500" & vbTab & "800" & vbCrLf,
                                 New Text.UTF8Encoding(True))
            ' Stays False if the handler stops before reading the form's state, so the assert
            ' below also catches that case.
            Dim BlnEnabled As Boolean = False
            d.OnForm = Sub(frm)
                           ' Catching here means the form is still re-enabled and closed after any
                           ' failing step, so the menu call below can return.
                           Try
                               GoodsFolder.[Call](frm, "P_ReadFile", StrFile, New IO.FileStream(StrFile, IO.FileMode.Open, IO.FileAccess.Read))
                               GoodsFolder.[Call](frm, "S_SetDblCodeOnSpread")
                               GoodsFolder.[Call](frm, "S_SetOutPutCheckBox")
                               ' The found control is passed as it is, without a cast to Button;
                               ' the handler receives it as sender either way.
                               GoodsFolder.[Call](frm, "CmdFkey_Click", frm.Controls.Find("CmdFkey10", True)(0), EventArgs.Empty)   ' F10 取込
                           Catch ex As Exception                    ' (a failed F10 leaves the form disabled: checked below)
                           End Try
                           BlnEnabled = frm.Enabled
                           frm.Enabled = True                       ' Mono closes no disabled form
                           frm.Close()
                       End Sub
            GoodsFolder.[Call](d.Main, "TSM_21TankaChange_Click", d.Main.TSM_23_1GetGoodsTextData, EventArgs.Empty)
            ' Two rows are added, 301 and 303; 302 has no 品名.
            Assert.True(d.Messages.Exists(Function(m) m.StartsWith("販売品マスタを 2 件追加しました。")), String.Join("|", d.Messages))
            Assert.True(BlnEnabled)
            ' Checks both ways a nameless row could show up: under the file's code 302 or with an
            ' empty HINMEI.
            Assert.Equal(0L, d.Scalar("SELECT COUNT(*) FROM TblMfShohinHan WHERE IdKey = 302 OR HINMEI = ''"))
            ' Columns absent from the header take defaults, and 備考 lands in HINMEI_NOTE; SQLite's
            ' || writes real values with .0, hence 2000.0 and a MIN_UNIT of 0.0.
            Assert.Equal("5W-30|2000.0|1000.0|0.0|0|0", CStr(d.Scalar("SELECT HINMEI_NOTE || '|' || PRICE || '|' || GENKA || '|' || MIN_UNIT || '|' || MAX_SHOSU || '|' || SortId FROM TblMfShohinHan WHERE HINMEI = 'エンジンオイル'")))
            ' 303's empty 備考 does not keep it from being imported.
            Assert.Equal(1L, d.Scalar("SELECT COUNT(*) FROM TblMfShohinHan WHERE HINMEI = 'ブレーキ液'"))
        End Using
    End Sub

    ''' <summary>
    ''' A header of just H001 to H004 is enough: the read returns its one row and no missing-columns
    ''' message appears.
    ''' </summary>
    <Fact>
    Public Sub ImportOfAFileWithOnlyTheFourRequiredColumnsReadsItsRow()
        Using d As New GoodsFolder()
            Dim StrFile As String = IO.Path.Combine(d.Path, "goods3.txt")
            IO.File.WriteAllText(StrFile, String.Join(vbTab, {"H001", "H002", "H003", "H004"}) & vbCrLf &
                                          "401" & vbTab & "" & vbTab & "オイル" & vbTab & "ワイパー" & vbCrLf, New Text.UTF8Encoding(True))
            Dim IntRows As Integer = -1
            d.OnForm = Sub(frm)
                           IntRows = CInt(GoodsFolder.[Call](frm, "P_ReadFile", StrFile, New IO.FileStream(StrFile, IO.FileMode.Open, IO.FileAccess.Read)))
                           ' Only the read is under test, so the form is closed without importing.
                           frm.Close()
                       End Sub
            GoodsFolder.[Call](d.Main, "TSM_21TankaChange_Click", d.Main.TSM_23_1GetGoodsTextData, EventArgs.Empty)
            Assert.Equal(1, IntRows)
            ' DoesNotContain with a predicate fails if any collected message matches.
            Assert.DoesNotContain(d.Messages, Function(m) m.StartsWith("下記の必須項目がありません。"))
        End Using
    End Sub

    ''' <summary>
    ''' Builds the INSERT by concatenation; zaiko fills ZikoKanriKbn, and del fills DeleteFlg, where
    ''' '1' marks a deleted row as the later tests use it.
    ''' </summary>
    Private Shared Sub S_AddGoods(ByVal d As GoodsFolder, ByVal key As Integer, ByVal name As String, ByVal zaiko As Integer, Optional ByVal del As String = "0")
        d.Scalar("INSERT INTO TblMfShohinHan (IdKey, Grp1, Grp2, HINMEI, HINMEI_KANA, PRICE, SP_PRICE1, SP_PRICE2, GENKA, UNIT_NM, MIN_UNIT, MAX_SHOSU, KazeiKbn, TaxHoho, TaxRitsu, ZikoKanriKbn, SortId, DeleteFlg) " &
                 "VALUES (" & key & ", '', '', '" & name & "', '', 1000, 0, 0, 500, '', 1, 0, 1, 0, 8, " & zaiko & ", 1, '" & del & "')")
    End Sub

    ''' <summary>
    ''' F1 opens a list; the handler lists every row, opens the detail view of the first row, then
    ''' picks that row back into the main form.
    ''' </summary>
    <Fact>
    Public Sub F1ListPicksAGoodsRecordForView()
        Using d As New GoodsFolder()
            S_AddGoods(d, 7, "タイヤ", 0)
            Dim StrDetail As String = Nothing
            ' GoodsFolder clears OnForm before calling it, so setting it again inside the handler
            ' arms it for the next modal form, the detail view.
            d.OnForm = Sub(frm)
                           CType(frm.Controls.Find("Rbtn0ZkAll", True)(0), RadioButton).Checked = True   ' 在庫管理: ALL
                           Dim f1 = CType(frm.Controls.Find("CmdFkey1", True)(0), Button)
                           GoodsFolder.[Call](frm, "CmdFkey_Click", f1, EventArgs.Empty)      ' 表示
                           ' 詳細 (column 1 button): the detail view of the row, read-only
                           d.OnForm = Sub(dtl)
                                          StrDetail = CType(dtl, HAN00020.ComFrmMfShohinDtlView).txtHINMEI.Text
                                          dtl.Close()
                                      End Sub
                           Dim spd = frm.Controls.Find("FpSpread1", True)(0)
                           ' Row 0, column 1 is the button column; the view and editor arguments
                           ' are left as Nothing.
                           GoodsFolder.[Call](frm, "FpSpread1_ButtonClicked", spd, New FarPoint.Win.Spread.EditorNotifyEventArgs(Nothing, Nothing, 0, 1))
                           GoodsFolder.[Call](frm, "S_Selected", 0)                           ' pick the first row
                       End Sub
            d.Key(d.Main.CmdFkey1)
            ' Assert.True carries the message texts, so a refused pick shows which boxes appeared.
            Assert.True(d.Main.txtCode.Text = "7", String.Join("|", d.Messages))
            Assert.Equal("タイヤ", d.Main.txtHINMEI.Text)
            ' After a pick the form's title ends with the view mode text.
            Assert.EndsWith("照会 モード", d.Main.Text)
            Assert.Equal("タイヤ", StrDetail)                              ' the detail view showed the row
        End Using
    End Sub

    ''' <summary>
    ''' A failed F10 update must leave the picture file of the record in place, although picture 1
    ''' was taken off in the form.
    ''' </summary>
    <Fact>
    Public Sub FailedUpdateKeepsThePictureFileOfTheUnchangedRecord()
        Using d As New GoodsFolder()
            ' The name 7_1.png matches the PictureName1 value the row is given below.
            Dim StrPic As String = IO.Path.Combine(d.Path, "PicGoodsHHK", "7_1.png")
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(StrPic))
            Using bmp As New Drawing.Bitmap(8, 8)
                bmp.Save(StrPic, Drawing.Imaging.ImageFormat.Png)
            End Using
            S_AddGoods(d, 7, "タイヤ", 0)
            d.Scalar("UPDATE TblMfShohinHan SET PictureName1 = '7_1.png' WHERE IdKey = 7")
            Dim f = d.Main
            Assert.True(CBool(GoodsFolder.[Call](f, "P_FormSet", "7")))
            ' ObjShtEntryMode is private, so it is set through reflection to 1 before F2 is
            ' pressed.
            f.GetType().GetField("ObjShtEntryMode", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(f, CShort(1))
            d.Key(f.CmdFkey2)                                         ' F2 変更, picture 1 taken off, the update fails
            ' Arguments 1, 0 and an empty name take picture slot 1 off in the form.
            GoodsFolder.[Call](f, "S_PicControlChange", 1, 0, "")
            ' The trigger aborts every UPDATE of the table, so the save fails inside the program;
            ' it is created after the record was loaded, which needs no update.
            d.Scalar("CREATE TRIGGER t_fail BEFORE UPDATE ON TblMfShohinHan BEGIN SELECT RAISE(ABORT, 'locked'); END")
            d.Key(f.CmdFkey10)
            ' The failure arrives as a message box whose text contains P_Update Error, collected
            ' like any other.
            Assert.Contains(d.Messages, Function(m) m.Contains("P_Update Error"))
            ' The record still names the file, so the file must survive the failed save.
            Assert.True(IO.File.Exists(StrPic))
        End Using
    End Sub

    ''' <summary>
    ''' Two live rows go to 在庫管理する, while the row flagged deleted keeps 0.
    ''' </summary>
    <Fact>
    Public Sub StockFlagBulkChangeSetsOnlyRowsNotYetSet()
        Using d As New GoodsFolder()
            S_AddGoods(d, 1, "在庫品A", 0)
            S_AddGoods(d, 2, "在庫品B", 0)
            S_AddGoods(d, 3, "削除品", 0, "1")
            d.OnForm = Sub(frm)
                           Dim c = CType(frm, HAN00020.frmChangeZaikoKbn)
                           c.RbtnZikoKanriKbn1.Checked = True                 ' → 在庫管理する
                           GoodsFolder.[Call](c, "Btn_Click", c.BtnGo, EventArgs.Empty)
                           c.Close()
                       End Sub
            GoodsFolder.[Call](d.Main, "TSM_21TankaChange_Click", d.Main.TSM_22ZaikoKanriKbnChange, EventArgs.Empty)
            ' Exactly two: rows 1 and 2, those with DeleteFlg '0'.
            Assert.Equal(2L, d.Scalar("SELECT COUNT(*) FROM TblMfShohinHan WHERE ZikoKanriKbn = 1"))
            Assert.Equal(0L, CLng(d.Scalar("SELECT ZikoKanriKbn FROM TblMfShohinHan WHERE IdKey = 3")))   ' deleted rows stay
        End Using
    End Sub

    ''' <summary>
    ''' Checks three refusals in turn: changing a deleted row, using the menu while a record is
    ''' shown, and F3 without admin rights.
    ''' </summary>
    <Fact>
    Public Sub RulesNonAdminRefusedDeletedRowNotChangedMenuLockedWhileShown()
        Using d As New GoodsFolder()
            S_AddGoods(d, 5, "旧品", 0, "1")
            Dim f = d.Main
            ' a deleted row is shown, but F2 refuses it; the menu refuses while a record is shown
            Assert.True(CBool(GoodsFolder.[Call](f, "P_FormSet", "5")))
            ' Mode 1 again; F2 must then refuse because the row's DeleteFlg is '1'.
            f.GetType().GetField("ObjShtEntryMode", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(f, CShort(1))
            d.Key(f.CmdFkey2)
            Assert.Contains("削除データの変更はできません。", d.Messages)
            ' The refusal comes before any form opens, which is why OnForm is left unset here.
            GoodsFolder.[Call](f, "TSM_21TankaChange_Click", f.TSM_21TankaChange, EventArgs.Empty)
            Assert.Contains("画面上にデータが表示されている時には操作できません。", d.Messages)
            ' not an administrator (Ctrl001 <> "1"): F3 is refused
            f.GetType().GetField("ObjBlnMenteAccount", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(f, False)
            ' ObjBlnMenteAccount False makes the form act as a non-administrator.
            d.Key(f.CmdFkey3)
            Assert.Contains("操作権限がありません。", d.Messages)
            ' Besides the message, the entry mode must not read 2 afterwards.
            Assert.NotEqual(CShort(2), f.GetType().GetField("ObjShtEntryMode", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f))
        End Using
    End Sub

    ''' <summary>
    ''' With PubBlnDemo on and 100 goods rows present, F10 of the import form must stop with the
    ''' limit message.
    ''' </summary>
    <Fact>
    Public Sub TrialImportStopsAtTheGoodsLimit()
        Using d As New GoodsFolder()
            ' evaluation version: 100 goods rows already stand (the limit counts the goods table, not TblMfCustomer)
            d.Scalar("WITH RECURSIVE n(i) AS (SELECT 1 UNION ALL SELECT i + 1 FROM n WHERE i < 100) " &
                     "INSERT INTO TblMfShohinHan (IdKey, HINMEI, DeleteFlg) SELECT i, '既存' || i, '0' FROM n")
            ' PubBlnDemo is shared, so Finally resets it; left True, it would carry into later
            ' tests in the same process.
            HAN00020.ComMjVariable.PubBlnDemo = True
            Try
                d.OnForm = Sub(frm)
                               Dim f10 = CType(frm.Controls.Find("CmdFkey10", True)(0), Button)
                               ' F10 is pressed with no file read, so the limit check has to come
                               ' before the import starts.
                               GoodsFolder.[Call](frm, "CmdFkey_Click", f10, EventArgs.Empty)
                               frm.Close()
                           End Sub
                GoodsFolder.[Call](d.Main, "TSM_21TankaChange_Click", d.Main.TSM_23_1GetGoodsTextData, EventArgs.Empty)
            Finally
                HAN00020.ComMjVariable.PubBlnDemo = False
            End Try
            Assert.Contains("評価版の使用制限でこれ以上のデータ追加はできません。", d.Messages)
            ' No start message shows that F10 stopped before the import began.
            Assert.DoesNotContain(d.Messages, Function(m) m.StartsWith("取込を開始します。"))
        End Using
    End Sub

End Class
