Option Strict Off
Imports Xunit
Imports CP8DB009

''' <summary>
''' CP8DB009 仕入車両メンテ／顧客車両メンテ: F10 の保存と読み戻し、その下の規則。
''' 画面は frm_Main（表示する。起動引数を読む Load は外し、Load の後の状態を S_SettingComboList / S_FormClear / S_FormReadOnly で作る）。
''' </summary>
<Collection("CP8DB009 forms")>
Public Class CarTests

    ''' <summary>
    ''' PubIntTargetData is set before the form is built; the tests use 1 for purchase cars
    ''' (TblDtZaikoCarNew) and 2 for customer cars (TblMfCustomerCarNew).
    ''' </summary>
    Private Shared Function P_NewEntry(ByVal InIntTarget As Integer) As frm_Main
        MjMyPrj.PubIntTargetData = InIntTarget
        Dim frm As New frm_Main
        'Load reads the process command line: it is taken off, and the state Load leaves is made below
        RemoveHandler frm.Load, CType([Delegate].CreateDelegate(GetType(EventHandler), frm, "frm_Main_Load"), EventHandler)
        frm.Show()
        ' Lets the messages queued by Show run before the routines below touch the controls.
        System.Windows.Forms.Application.DoEvents()
        TestData.Run(frm, "S_SettingComboList")
        TestData.Run(frm, "S_FormClear", True)
        ' The form starts in mode 2; the save test expects mode 1 afterwards, which is the inquiry
        ' display.
        MjMyPrj.PubIntEntryMode = 2
        TestData.Run(frm, "S_FormReadOnly", False)
        Return frm
    End Function

    <Fact>
    Public Sub PurchaseCar_F10_SavesAndIsReadBack()
        Using data As New TestData()
            Dim frm As frm_Main = P_NewEntry(1)
            frm.txtCarShamei.Text = "プリウス"
            frm.txtShadaiBango.Text = "ZVW30-1234567"
            frm.txtColor.Text = "白"
            ' F10 saves the car and shows "追加 しました。"; the TestData timer clicks the box's first
            ' button, so the call returns.
            TestData.Run(frm, "S_CmdF10KeyRun")

            Assert.Contains(data.Messages, Function(m) m.StartsWith("追加 しました。"))
            ' Exactly one row means one F10 inserted a single purchase car.
            Assert.Equal(1L, CLng(data.Scalar("SELECT COUNT(*) FROM TblDtZaikoCarNew")))
            Dim StrKey As String = data.Scalar("SELECT CustCarIdKey FROM TblDtZaikoCarNew").ToString()
            '保存後の再表示（P_FormSetTblDtZaikoCar）で同じ車両が照会モードで表示される
            Assert.Equal(StrKey, frm.txtCarIdKey.Text)
            Assert.Equal("ZVW30-1234567", frm.txtShadaiBango.Text)
            ' After the save the form reloads the car and switches to inquiry mode, so the key
            ' shown is the stored CustCarIdKey.
            Assert.Equal(1, MjMyPrj.PubIntEntryMode)

            '新しい画面でも読み戻せる
            Dim frm2 As frm_Main = P_NewEntry(1)
            ' P_FormSetTblDtZaikoCar returns True when it finds the key and fills the fresh form
            ' from the stored row.
            Assert.True(CBool(TestData.Run(frm2, "P_FormSetTblDtZaikoCar", StrKey)))
            Assert.Equal("プリウス", frm2.txtCarShamei.Text)
            Assert.Equal("白", frm2.txtColor.Text)
        End Using
    End Sub

    <Fact>
    Public Sub CustomerCar_F10_AddsChangesAndDeletes()
        Using data As New TestData()
            Dim frm As frm_Main = P_NewEntry(2)
            ' The customer code label is saved as the row's CustomerCd, so 12 is expected back as
            ' a number.
            frm.lblCustomerCd.Text = "12"
            frm.txtCarShamei.Text = "フィット"
            frm.txtShadaiBango.Text = "GK3-100"
            TestData.Run(frm, "S_CmdF10KeyRun")
            ' The key is read from the form because, after saving, the form shows the car it just
            ' stored.
            Dim StrKey As String = frm.txtCarIdKey.Text
            Assert.Equal("GK3-100", data.Scalar("SELECT ShadaiBango FROM TblMfCustomerCarNew WHERE CustCarIdKey = " & StrKey).ToString())
            Assert.Equal(12L, CLng(data.Scalar("SELECT CustomerCd FROM TblMfCustomerCarNew WHERE CustCarIdKey = " & StrKey)))

            '変更（F2 → F10）
            frm.CmdFkey2.PerformClick()
            frm.txtShadaiBango.Text = "GK3-200"
            TestData.Run(frm, "S_CmdF10KeyRun")
            Assert.Contains(data.Messages, Function(m) m.StartsWith("更新 しました。"))
            Assert.Equal("GK3-200", data.Scalar("SELECT ShadaiBango FROM TblMfCustomerCarNew WHERE CustCarIdKey = " & StrKey).ToString())

            '削除（F2 → F9 → はい）は削除フラグを立てる
            frm.CmdFkey2.PerformClick()
            ' F9 asks for confirmation; with AnswerNo False the timer clicks Button1 ("はい"), and
            ' the row stays in the table with DeleteFlg "1".
            frm.CmdFkey9.PerformClick()
            Assert.Equal("1", data.Scalar("SELECT DeleteFlg FROM TblMfCustomerCarNew WHERE CustCarIdKey = " & StrKey).ToString())
        End Using
    End Sub

    <Fact>
    Public Sub CustomerCar_F10_StoresTheCarModelWithAGroupedWeight()
        Using data As New TestData()
            Dim frm As frm_Main = P_NewEntry(2)
            frm.lblCustomerCd.Text = "12"
            frm.txtCarShamei.Text = "フィット"
            frm.txtShadaiBango.Text = "GK3-300"
            frm.txtKatashikiNo.Text = "012345"
            frm.txtRuibetsuNo.Text = "000001"
            '車両重量の欄は離れると桁区切り付きになる
            frm.txtSharyoJuryo.Text = "1,500"
            TestData.Run(frm, "S_CmdF10KeyRun")
            ' The car model row is found by its KatashikiNo and RuibetsuNo, the two values typed
            ' above.
            Assert.Equal(1500L, CLng(data.Scalar("SELECT SharyoJuryo FROM TblMfCarKind WHERE KatashikiNo = '012345' AND RuibetsuNo = '000001'")))
        End Using
    End Sub

    <Fact>
    Public Sub F10_RefusesCarWithoutChassisNumber()
        Using data As New TestData()
            Dim frm As frm_Main = P_NewEntry(1)
            frm.txtCarShamei.Text = "プリウス"
            ' Only the car name is filled in, so the check stops at the missing chassis number.
            TestData.Run(frm, "S_CmdF10KeyRun")
            Assert.Contains("車台番号を入力して下さい。", data.Messages)
            Assert.Equal("エラーがあります。", frm.lblInfo.Text)
            ' The refused save leaves the purchase table empty.
            Assert.Equal(0L, CLng(data.Scalar("SELECT COUNT(*) FROM TblDtZaikoCarNew")))
        End Using
    End Sub

    <Fact>
    Public Sub PurchaseCar_DetailF7_PricesSavedByF10AndShownAgain()
        Using data As New TestData()
            Dim frm As frm_Main = P_NewEntry(1)
            frm.txtCarShamei.Text = "プリウス"
            frm.txtShadaiBango.Text = "ZVW30-1"
            Dim StrPicture As String = IO.Path.Combine(data.Path, "front.png")
            Using bmp As New System.Drawing.Bitmap(4, 4)
                bmp.Save(StrPicture, System.Drawing.Imaging.ImageFormat.Png)
            End Using
            '仕入詳細（F7）で価格と他仕入を入れ、F12 で戻す（閉じる時に P_DataCheck / P_Update）
            data.OnForm = Sub(f As System.Windows.Forms.Form)
                              Dim dtl As frm_DtlShiireCar = CType(f, frm_DtlShiireCar)
                              dtl.txtHontaiShirePrice.Text = "1,500,000"
                              dtl.txtSalePrice.Text = "1,980,000"
                              dtl.CmbTaShireNaiyo0.Text = "陸送"
                              dtl.txtTaShireMoney0.Text = "30,000"
                              ' Sets picture 1 directly from the file, skipping the picture
                              ' dialog.
                              TestData.Run(dtl, "S_PicControlChange", 2, 0, StrPicture)   '画像1（BtnPic1 → ComFrmPicSelect で選んだ時と同じ）
                              dtl.CmdFkey12.PerformClick()
                          End Sub
            ' The detail values are only held after F12; the F10 on the next line is what writes
            ' them to TblDtZaikoCarNew and TblDtZaikoCarNewSub.
            frm.CmdFkey7.PerformClick()
            TestData.Run(frm, "S_CmdF10KeyRun")

            Dim StrKey As String = frm.txtCarIdKey.Text
            ' "1,500,000" typed with separators is stored as 1500000.
            Assert.Equal(1500000L, CLng(data.Scalar("SELECT HontaiShirePrice FROM TblDtZaikoCarNew WHERE CustCarIdKey = " & StrKey)))
            Assert.Equal(1980000L, CLng(data.Scalar("SELECT SalePrice FROM TblDtZaikoCarNew WHERE CustCarIdKey = " & StrKey)))
            Assert.Equal("陸送", data.Scalar("SELECT TaShireNaiyo0 FROM TblDtZaikoCarNewSub WHERE CustCarIdKey = " & StrKey).ToString())
            Assert.Equal(30000L, CLng(data.Scalar("SELECT TaShireMoney0 FROM TblDtZaikoCarNewSub WHERE CustCarIdKey = " & StrKey)))
            '画像は <ID>_1.png として販売車両の画像フォルダへ写される
            Assert.Equal(StrKey & "_1.png", data.Scalar("SELECT PictureName1 FROM TblDtZaikoCarNew WHERE CustCarIdKey = " & StrKey).ToString())
            ' The program's picture path uses backslashes, so they are turned into "/" before the
            ' file check on this system; the key and "_1.png" are appended directly.
            Assert.True(IO.File.Exists(ComMjVariable.PubStrDataPathPicOfSaleCar.Replace("\", "/") & StrKey & "_1.png"))

            '照会中の F7 は読み戻した値を読取専用で見せる
            Dim StrPrice As String = Nothing, StrMoney As String = Nothing, BlnReadOnly As Boolean
            ' A new handler is needed because TestData cleared OnForm after using it for the first
            ' detail form.
            data.OnForm = Sub(f As System.Windows.Forms.Form)
                              Dim dtl As frm_DtlShiireCar = CType(f, frm_DtlShiireCar)
                              StrPrice = dtl.txtHontaiShirePrice.Text
                              StrMoney = dtl.txtTaShireMoney0.Text
                              BlnReadOnly = dtl.txtHontaiShirePrice.ReadOnly
                              dtl.CmdFkey12.PerformClick()
                          End Sub
            frm.CmdFkey7.PerformClick()
            ' In inquiry mode the stored values come back without separators: "1500000" and
            ' "30000", not the typed "1,500,000" and "30,000".
            Assert.Equal("1500000", StrPrice)
            Assert.Equal("30000", StrMoney)
            Assert.True(BlnReadOnly)
        End Using
    End Sub

    <Fact>
    Public Sub PurchaseCar_DetailFormClear_ResetsTheDocumentCombos()
        Using data As New TestData()
            Dim frm As frm_Main = P_NewEntry(1)
            '修理歴・取説・保証書が「有」の仕入詳細（F7）をクリアすると、点検簿と同じく空欄（2）に戻る
            MjMyPrj.PubStrCmbShuriRekiUmu = "1"
            MjMyPrj.PubStrCmbManualUmu = "1"
            MjMyPrj.PubStrCmbHoshoDocUmu = "1"
            Dim IntIndex() As Integer = Nothing
            data.OnForm = Sub(f As System.Windows.Forms.Form)
                              Dim dtl As frm_DtlShiireCar = CType(f, frm_DtlShiireCar)
                              TestData.Run(dtl, "S_FormClear")
                              ' The indexes are taken after S_FormClear and before F12 closes the
                              ' form.
                              IntIndex = {dtl.CmbShuriRekiUmu.SelectedIndex, dtl.CmbManualUmu.SelectedIndex, dtl.CmbHoshoDocUmu.SelectedIndex}
                              dtl.CmdFkey12.PerformClick()
                          End Sub
            frm.CmdFkey7.PerformClick()
            ' Index 2 is the blank entry, the same value the inspection-record combo resets to.
            Assert.Equal({2, 2, 2}, IntIndex)
        End Using
    End Sub

    <Fact>
    Public Sub PurchaseCar_PictureWhoseNameHasApostrophe_IsCopied()
        Using data As New TestData()
            Dim frm As frm_Main = P_NewEntry(1)
            frm.txtCarShamei.Text = "プリウス"
            frm.txtShadaiBango.Text = "ZVW30-3"
            ' The single quote in the source file name must not stop the copy.
            Dim StrPicture As String = IO.Path.Combine(data.Path, "O'Neil.png")
            Using bmp As New System.Drawing.Bitmap(4, 4)
                bmp.Save(StrPicture, System.Drawing.Imaging.ImageFormat.Png)
            End Using
            data.OnForm = Sub(f As System.Windows.Forms.Form)
                              TestData.Run(f, "S_PicControlChange", 2, 0, StrPicture)
                              CType(f, frm_DtlShiireCar).CmdFkey12.PerformClick()
                          End Sub
            frm.CmdFkey7.PerformClick()
            TestData.Run(frm, "S_CmdF10KeyRun")
            ' The copy is still named only by the car key, <key>_1.png, whatever the source file
            ' was called.
            Assert.True(IO.File.Exists(ComMjVariable.PubStrDataPathPicOfSaleCar.Replace("\", "/") & frm.txtCarIdKey.Text & "_1.png"))
        End Using
    End Sub

    <Fact>
    Public Sub CustomerCar_F7_PrintsSavedCar()
        Using data As New TestData()
            Dim frm As frm_Main = P_NewEntry(2)
            frm.txtCarShamei.Text = "フィット"
            frm.txtShadaiBango.Text = "GK3-300"
            frm.txtOwnerName.Text = "所有 太郎"
            frm.txtGradeType.Text = "RS"
            frm.txtColor.Text = "白"
            frm.txtSokoKyori.Text = "12345"
            frm.txtNotes.Text = "ワンオーナー"
            TestData.Run(frm, "S_CmdF10KeyRun")

            Dim StrPage As String = Nothing
            Dim ObjPage As DataDynamics.ActiveReports.Document.Page = Nothing
            data.OnForm = Sub(f As System.Windows.Forms.Form)
                              Try
                                  ' For a customer car (target 2), F7 opens the report viewer
                                  ' instead of the detail form; page 0 is the first printed page.
                                  ObjPage = CType(f, ComRptFrmViewDtlShiireCar).ObjRpt.Document.Pages(0)
                                  StrPage = ObjPage.Text
                              Finally
                                  ' Closing in Finally makes sure the modal viewer ends even if
                                  ' the cast or page read throws, so PerformClick returns.
                                  f.Close()
                              End Try
                          End Sub
            frm.CmdFkey7.PerformClick()
            ' StrPage stays Nothing if the handler never ran or failed before reading the page.
            Assert.NotNull(StrPage)
            Assert.Contains("管理CD= " & frm.txtCarIdKey.Text, StrPage)
            Assert.Contains("フィット", StrPage)
            Assert.Contains("GK3-300", StrPage)
            Assert.Contains("所有 太郎", StrPage)
            'グレード・色・走行距離は「有効期間の満了する日」の段に左から各々の枠に、備考はその下の枠に印字される
            Dim FncAt = Function(t As String) ObjPage.Items.First(Function(i) i.Kind = "Text" AndAlso i.Text.Contains(t))
            Dim SngRow As Single = FncAt("有効期間の満了する日").Y
            ' The mileage 12345 is printed with a separator as "12,345"; all three values sit on
            ' the same Y as the label's row.
            Assert.Equal({SngRow, SngRow, SngRow}, {FncAt("RS").Y, FncAt("白").Y, FncAt("12,345").Y})
            Assert.True(FncAt("RS").X < FncAt("白").X AndAlso FncAt("白").X < FncAt("12,345").X)
            ' A larger Y means the notes are printed below that row.
            Assert.True(FncAt("ワンオーナー").Y > SngRow)
        End Using
    End Sub

    <Fact>
    Public Sub TextImport_AddsTheFilesCustomerCars()
        Using data As New TestData()
            ' The file is written inside the test folder, so Dispose deletes it too.
            Dim StrFile As String = IO.Path.Combine(data.Path, "cars.txt")
            'Windows のテキスト（Shift-JIS、CRLF。件数は CRLF で数える）
            IO.File.WriteAllText(StrFile, "M001" & vbTab & "M002" & vbTab & "M003" & vbTab & "M014" & vbCrLf & _
                "IMP-001" & vbTab & "21" & vbTab & "カローラ" & vbTab & "白" & vbCrLf & _
                "IMP-002" & vbTab & "22" & vbTab & "ノート" & vbTab & "黒" & vbCrLf, System.Text.Encoding.GetEncoding("Shift-JIS"))
            Dim frm As frm_Main = P_NewEntry(2)
            'メニュー「外部データ取込」→ frm_InportCar: F1 で選んだファイルを読み（ファイル選択の後から）、F10 で取り込む
            data.OnForm = Sub(f As System.Windows.Forms.Form)
                              ' Sets the private field that the file selection would fill, so
                              ' S_MainProc reads this file without a dialog.
                              f.GetType().GetField("ObjStrFileName", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(f, StrFile)
                              TestData.Run(f, "S_MainProc")
                              CType(f, frm_InportCar).CmdFkey10.PerformClick()
                              'F10 は取込後に Me.Close() するが、その時フォームは Enabled = False で、Mono は無効なフォームの Close を無視する
                              f.Close()
                          End Sub
            ' The menu click handler is called directly with the import item as sender; it opens
            ' frm_InportCar modally, and OnForm then drives it.
            TestData.Run(frm, "TSM__Click", frm.TSM_27_1InportCustCarText, EventArgs.Empty)

            ' The header line only names the columns, so the two data lines give two rows.
            Assert.Equal(2L, CLng(data.Scalar("SELECT COUNT(*) FROM TblMfCustomerCarNew")))
            ' The columns map by their codes: M001 to ShadaiBango, M003 to CarName, M014 to
            ' BodyColor.
            Assert.Equal("カローラ", data.Scalar("SELECT CarName FROM TblMfCustomerCarNew WHERE ShadaiBango = 'IMP-001'").ToString())
            Assert.Equal("黒", data.Scalar("SELECT BodyColor FROM TblMfCustomerCarNew WHERE ShadaiBango = 'IMP-002'").ToString())
        End Using
    End Sub

    <Fact>
    Public Sub TextImport_NumbersWithThousandsSeparators()
        Using data As New TestData()
            Dim StrFile As String = IO.Path.Combine(data.Path, "cars.txt")
            '車総重量1 (M020) と総排気量 (M040) は桁区切り付き
            IO.File.WriteAllText(StrFile, "M001" & vbTab & "M002" & vbTab & "M003" & vbTab & "M020" & vbTab & "M040" & vbCrLf & _
                "IMP-003" & vbTab & "21" & vbTab & "カローラ" & vbTab & "1,650" & vbTab & "1,500" & vbCrLf, System.Text.Encoding.GetEncoding("Shift-JIS"))
            Dim frm As frm_Main = P_NewEntry(2)
            data.OnForm = Sub(f As System.Windows.Forms.Form)
                              f.GetType().GetField("ObjStrFileName", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(f, StrFile)
                              TestData.Run(f, "S_MainProc")
                              CType(f, frm_InportCar).CmdFkey10.PerformClick()
                              f.Close()
                          End Sub
            TestData.Run(frm, "TSM__Click", frm.TSM_27_1InportCustCarText, EventArgs.Empty)
            ' Both "1,650" and "1,500" must be stored as plain numbers; CAST turns a stored 1500.0
            ' into 1500, so the joined text reads "1650/1500".
            Assert.Equal("1650/1500", data.Scalar("SELECT sharyoSojuryo1 || '/' || CAST(SoHaikiryo1 AS INTEGER) FROM TblMfCustomerCarNew WHERE ShadaiBango = 'IMP-003'").ToString())
        End Using
    End Sub

    <Fact>
    Public Sub TaxRepricing_ConvertsTaxIncludedPricesToTaxExcluded()
        Using data As New TestData()
            Dim frm As frm_Main = P_NewEntry(1)
            frm.txtCarShamei.Text = "プリウス"
            frm.txtShadaiBango.Text = "ZVW30-2"
            MjMyPrj.PubStrTxtSalePrice = "1,080,000"
            MjMyPrj.PubStrTxtSeibiHiyo = "54,000"
            MjMyPrj.PubStrCmbCarPrice = "0"
            TestData.Run(frm, "S_CmdF10KeyRun")
            Dim StrKey As String = frm.txtCarIdKey.Text
            '表示中の車両を消す（F3 新規 → F11 中止）
            frm.CmdFkey3.PerformClick()
            frm.CmdFkey11.PerformClick()
            frm.GetType().GetField("ObjBlnMenteAccount", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(frm, True)

            'メニュー「販売価格一括変更」: 既定の選択（内税 8% → 外税）で開始（確認は「はい」）
            data.OnForm = Sub(f As System.Windows.Forms.Form) CType(f, frmChangeUnitPriceFromTax).BtnGo.PerformClick()
            ' The confirmation is answered "はい" by the timer's first button, and the change then
            ' runs over the stored cars.
            TestData.Run(frm, "TSM__Click", frm.TSM_28SalePriceConvert, EventArgs.Empty)

            Assert.Contains(data.Messages, Function(m) m.StartsWith("1 件 変換しました。"))
            ' With the default choice (8% included to excluded), 1,080,000 / 1.08 = 1,000,000 and
            ' 54,000 / 1.08 = 50,000.
            Assert.Equal(1000000L, CLng(data.Scalar("SELECT SalePrice FROM TblDtZaikoCarNew WHERE CustCarIdKey = " & StrKey)))
            Assert.Equal(50000L, CLng(data.Scalar("SELECT SeibiHiyo FROM TblDtZaikoCarNew WHERE CustCarIdKey = " & StrKey)))
            '車両価格区分 0 は整備費用込み
            Assert.Equal(1050000L, CLng(data.Scalar("SELECT CarPrice FROM TblDtZaikoCarNew WHERE CustCarIdKey = " & StrKey)))
        End Using
    End Sub

    <Fact>
    Public Sub CtrlF5_OnColour_PicksFromTheColourList()
        Using data As New TestData()
            ' Scalar also runs statements that return nothing; this adds one colour row to group
            ' 3200, which becomes row 0 of the list.
            data.Scalar("INSERT INTO TblMfCarEtc (GrpCd, DtlKey, Name1, Name2, Kingaku, Suryo, YobiTxt, YobiDbl, SORT_ID, DeleteFlg) VALUES (3200, 1, 'パールホワイト', '', 0, 0, '', 0, 1, '0')")
            Dim frm As frm_Main = P_NewEntry(1)
            ' The focused control decides which list Ctrl+F5 opens; txtColor gives the colour
            ' list.
            frm.ActiveControl = frm.txtColor
            '塗色の一覧（ComFrmMfCarEtcLine グループ 3200）で 1 行目を選ぶ（行の選択ボタンと同じ処理）
            Dim StrTitle As String = Nothing
            data.OnForm = Sub(f As System.Windows.Forms.Form)
                              StrTitle = f.Text
                              ' Selecting row 0 closes the list and writes its Name1 into the
                              ' focused text box.
                              TestData.Run(f, "S_Selected", 0)
                          End Sub
            ' The KeyDown handler is called directly with Control plus F5.
            TestData.Run(frm, "frm_Main_KeyDown", frm, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F5))
            Assert.Contains("塗色選択", StrTitle)
            Assert.Equal("パールホワイト", frm.txtColor.Text)
        End Using
    End Sub

    <Fact>
    Public Sub OwnerUserLocationButtons_CopyTheRelatedCustomerAlong()
        Using data As New TestData()
            ' The address is built from ChoikiName and Banchi: "本町" + "1-2" gives "本町1-2".
            data.Scalar("INSERT INTO TblMfCustomer (CustomerCd, CutomerName, CustomerGroupName, CustomerStaffName, PostNo, CityCd, ChoikiName, Banchi, BuillName, RoomNo, DeleteFlg) VALUES (12, '山田', '', '', '', 0, '本町', '1-2', '', '', '0')")
            Dim frm As frm_Main = P_NewEntry(2)
            frm.lblCustomerCd.Text = "12"
            ' Reads customer 12 by the code in lblCustomerCd and fills the name label.
            TestData.Run(frm, "S_SetCustomerInfo")
            Assert.Equal("山田", frm.lblCustomerName.Text)

            frm.BtnOwner1.PerformClick()     '所有者 ← 関連顧客
            frm.BtnUser4.PerformClick()      '使用者 ← 所有者
            ' The user's address is typed after BtnUser4, so BtnState5 must copy the current text
            ' "東町3" and not the owner's address.
            frm.txtOperaterAddress.Text = "東町3"
            frm.BtnState5.PerformClick()     '使用の本拠の位置 ← 使用者の住所
            Assert.Equal("山田", frm.txtOwnerName.Text)
            Assert.Equal("本町1-2", frm.txtOwnerAddress.Text)
            Assert.Equal("山田", frm.txtOperaterName.Text)
            Assert.Equal("東町3", frm.txtSiyoHonkyoti.Text)
        End Using
    End Sub

End Class
