Option Strict Off
Imports System.Windows.Forms
Imports Xunit
Imports CP8DB013

''' <summary>
''' CP8DB013 自動車売買契約書: 入力・保存(F10)、一覧からの読込(F1)・変更(F2)・削除(F9)、仕入車両の引用(F6)、印刷(F8)、その下の規則。
''' 画面は My.Forms.frm_Main（プレビュー画面が My.Forms.frm_Main の契約データを読むため）を表示して使う。
''' 起動引数を読む Load は外し、Load の後の状態を S_SettingComboList / S_FormClear / S_FormReadOnly で作る。
''' </summary>
<Collection("CP8DB013 forms")>
Public Class ContractTests
    Implements IDisposable

    ''' <summary>テストの後（途中で止まっても）画面を閉じる。追加・変更モードの画面は閉じられないのでモードを 0 に戻す。</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList copies the open forms first, because Close takes a form out of
        ' Application.OpenForms, and changing that collection during the loop would break the
        ' enumeration.
        For Each frm As frm_Main In Application.OpenForms.OfType(Of frm_Main)().ToList()
            P_Field(frm, "ObjIntJobMode").SetValue(frm, 0)
            frm.Close()
        Next
    End Sub

    ''' <summary>
    ''' Finds a private instance field on the form's own runtime type; GetField returns Nothing when
    ''' no field of that name exists there.
    ''' </summary>
    Private Shared Function P_Field(ByVal InObj As Object, ByVal InStrName As String) As Reflection.FieldInfo
        Return InObj.GetType().GetField(InStrName, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
    End Function

    ''' <summary>新規追加モード（F3）の画面</summary>
    Private Shared Function P_NewContract() As frm_Main
        ' The default instance is created on first use; Dispose closes it after each test, so the
        ' next test gets a new one here.
        Dim frm As frm_Main = Global.CP8DB013.My.MyProject.Forms.frm_Main
        ' The delegate is bound to this form and to frm_Main_Load, so it equals the handler wired
        ' by Handles and removes it. This must come before Show, since the first Show raises Load.
        RemoveHandler frm.Load, CType([Delegate].CreateDelegate(GetType(EventHandler), frm, "frm_Main_Load"), EventHandler)
        frm.Show()
        Application.DoEvents()
        ' These three calls build the after-Load state in this order: combo lists first, then the
        ' cleared fields, then the read-only setting.
        TestData.Run(frm, "S_SettingComboList")
        TestData.Run(frm, "S_FormClear", True)
        TestData.Run(frm, "S_FormReadOnly", True)
        ' Set before F3 is pressed, so the F3 handler already sees the flag when it runs.
        P_Field(frm, "ObjBlnMenteAccount").SetValue(frm, True)
        frm.CmdFkey3.PerformClick()
        Return frm
    End Function

    ''' <summary>F3 で入力した契約を F10 で保存した画面（照会モード）</summary>
    Private Shared Function P_SavedContract() As frm_Main
        Dim frm As frm_Main = P_NewContract()
        frm.txtCarShamei.Text = "クラウン"
        frm.txtShadaiBango.Text = "GRS200-555"
        frm.txtUrinushiName.Text = "売主 一郎"
        ' Price 1,200,000 plus recycle 10,000 gives the 1,210,000 total the tests check on screen
        ' and in PrtData.
        frm.txtCurCarPrice.Text = "1,200,000"
        frm.txtCurReCycle.Text = "10,000"
        ' Calls the save routine by reflection instead of clicking F10; the tests then read the
        ' new key from txtIdKey.
        TestData.Run(frm, "S_CmdF10KeyRun")
        Return frm
    End Function

    ''' <summary>PrtData.mdb への問い合わせ</summary>
    Private Shared Function P_PrtScalar(ByVal InStrSql As String) As Object
        ' Resolves OleDbCommand by name from the assembly that holds ComMjOLE and uses it late
        ' bound; it runs on the PrtData connection, while TestData.Scalar uses PubCnDat.
        Dim TypCmd As Type = GetType(ComMjOLE).Assembly.GetType("System.Data.OleDb.OleDbCommand")
        Dim cmd As Object = Activator.CreateInstance(TypCmd, New Object() {InStrSql, ComMjOLE.PubCnDatPrtData})
        Return cmd.ExecuteScalar()
    End Function

    ''' <summary>次に開く一覧（選択）画面: 1列目のキーを InKeys に集め、InStrPick の行があれば選ぶ（無ければ閉じる）</summary>
    Private Shared Sub S_OnList(ByVal data As TestData, ByVal InStrPick As String, Optional ByVal InKeys As List(Of String) = Nothing)
        ' Only arms data.OnForm; the TestData timer calls it on the next modal form that is not a
        ' message box, so this must run before the click that opens the list.
        data.OnForm = Sub(f As Form)
                          Dim dlg As ComFrmDtSelectLine = CType(f, ComFrmDtSelectLine)
                          Dim BlnFound As Boolean = False
                          For Each row As DataGridViewRow In dlg.DataGridView1.Rows
                              ' Keys are collected for every row before matching, so InKeys holds
                              ' the whole list whatever is picked.
                              If InKeys IsNot Nothing Then InKeys.Add(CStr(row.Cells(0).Value))
                              ' If several rows match, the last one ends as the current cell. An
                              ' empty pick matches no key, so the list is only read and then
                              ' closed.
                              If CStr(row.Cells(0).Value) = InStrPick Then dlg.DataGridView1.CurrentCell = row.Cells(0) : BlnFound = True
                          Next
                          If BlnFound Then dlg.CmdSelect.PerformClick() Else f.Close()
                      End Sub
    End Sub

    ''' <summary>
    ''' The total 1,210,000 is stored without separators and shown with them; the buyer on the
    ''' printed page is the user name that TestData sets, テスト自動車.
    ''' </summary>
    <Fact>
    Public Sub SavedContract_PrintsBuyerAndPrice()
        Using data As New TestData()
            Dim frm As frm_Main = P_SavedContract()

            Assert.Contains(data.Messages, Function(m) m.StartsWith("追加 しました。"))
            Assert.Equal("1210000", P_PrtScalar("SELECT CurTotalPrice FROM TblDtContractOfCarBought WHERE IdKey = " & frm.txtIdKey.Text).ToString())
            Assert.Equal("1,210,000", frm.txtCurTotalPrice.Text)

            '印刷（F8）：プレビューの帳票に買主・売主と車両価格・合計が出る
            Dim StrPage As String = Nothing
            data.OnForm = Sub(f As Form)
                              Try
                                  ' Close sits in Finally so the modal preview always closes and
                                  ' the F8 click returns; if reading the page fails, StrPage stays
                                  ' Nothing and the NotNull check fails.
                                  StrPage = CType(f, RptCP8DB013ContractFrm).ObjRpt.Document.Pages(0).Text
                              Finally
                                  f.Close()
                              End Try
                          End Sub
            frm.CmdFkey8.PerformClick()
            Assert.NotNull(StrPage)
            Assert.Contains("テスト自動車", StrPage)
            Assert.Contains("売主 一郎", StrPage)
            Assert.Contains("1,200,000", StrPage)
            Assert.Contains("1,210,000", StrPage)
        End Using
    End Sub

    <Fact>
    Public Sub F1_ReadsSavedContractBackFromList()
        Using data As New TestData()
            Dim frm As frm_Main = P_SavedContract()
            Dim StrId As String = frm.txtIdKey.Text
            ' Clearing the screen first makes every value checked below come back from the
            ' database through the list.
            TestData.Run(frm, "S_FormClear", True)
            S_OnList(data, StrId)
            frm.CmdFkey1.PerformClick()
            Assert.Equal(StrId, frm.txtIdKey.Text)
            Assert.Equal("クラウン", frm.txtCarShamei.Text)
            Assert.Equal("売主 一郎", frm.txtUrinushiName.Text)
            Assert.Equal("1,210,000", frm.txtCurTotalPrice.Text)
            Assert.EndsWith("照会 モード", frm.Text)
        End Using
    End Sub

    <Fact>
    Public Sub F2_ChangedContractIsSaved()
        Using data As New TestData()
            Dim frm As frm_Main = P_SavedContract()
            frm.CmdFkey2.PerformClick()
            ' In change mode the new price gives 1,500,000 + 10,000 = 1,510,000, and a count of
            ' one shows the save updated the row rather than adding one.
            frm.txtCurCarPrice.Text = "1,500,000"
            TestData.Run(frm, "S_CmdF10KeyRun")
            Assert.Contains(data.Messages, Function(m) m.StartsWith("更新 しました。"))
            Assert.Equal(1L, CLng(P_PrtScalar("SELECT COUNT(*) FROM TblDtContractOfCarBought")))
            Assert.Equal("1510000", P_PrtScalar("SELECT CurTotalPrice FROM TblDtContractOfCarBought WHERE IdKey = " & frm.txtIdKey.Text).ToString())
        End Using
    End Sub

    <Fact>
    Public Sub F9_DeletedContractLeavesTheList()
        Using data As New TestData()
            Dim frm As frm_Main = P_SavedContract()
            Dim StrId As String = frm.txtIdKey.Text
            frm.CmdFkey2.PerformClick()
            frm.CmdFkey9.PerformClick()
            Assert.Contains("削除しました", data.Messages)
            ' Deletion only sets DeleteFlg to '1'; the row stays in the table.
            Assert.Equal("1", P_PrtScalar("SELECT DeleteFlg FROM TblDtContractOfCarBought WHERE IdKey = " & StrId).ToString())
            Dim LstKeys As New List(Of String)
            S_OnList(data, StrId, LstKeys)
            frm.CmdFkey1.PerformClick()
            ' OnForm back to Nothing shows a modal list did open; the empty key list shows the
            ' deleted contract, the only one, is no longer listed.
            Assert.Null(data.OnForm)
            Assert.Empty(LstKeys)
        End Using
    End Sub

    ''' <summary>仕入車両（TblDtZaikoCarNew）: 1 は売上済み（販売日付あり）、2 はまだ売れていない</summary>
    Private Shared Sub S_AddStockCars(ByVal data As TestData)
        ' Scalar runs the INSERT through ExecuteScalar, which executes it and returns no value
        ' here. Car 1 has a sale date, car 2 an empty one.
        data.Scalar("INSERT INTO TblDtZaikoCarNew (CustCarIdKey, CarName, Katashiki, ShadaiBango, OwnerName, DateSaled, DeleteFlg) " & _
                    "VALUES (1, 'プリウス', 'ZVW30', 'ZVW30-111', '所有 花子', '2024/05/01', '0')")
        data.Scalar("INSERT INTO TblDtZaikoCarNew (CustCarIdKey, CarName, Katashiki, ShadaiBango, OwnerName, DateSaled, DeleteFlg) " & _
                    "VALUES (2, 'アクア', 'NHP10', 'NHP10-222', '所有 次郎', '', '0')")
    End Sub

    ''' <summary>F6（PubStrArg0 = "1"）: 売上済みの仕入車両も選べて、買取車両欄に入る</summary>
    <Fact>
    Public Sub F6_FillsBoughtCarFromStockCar()
        Using data As New TestData()
            S_AddStockCars(data)
            Dim frm As frm_Main = P_NewContract()
            ' Picks car 1, the sold one, so the fields below come from CarName, Katashiki,
            ' ShadaiBango and OwnerName of that row.
            S_OnList(data, "1")
            frm.CmdFkey6.PerformClick()
            Assert.Equal("プリウス", frm.txtCarShamei.Text)
            Assert.Equal("ZVW30", frm.txtKatashiki.Text)
            Assert.Equal("ZVW30-111", frm.txtShadaiBango.Text)
            Assert.Equal("所有 花子", frm.txtOwnerName.Text)
        End Using
    End Sub

    ''' <summary>CP8DB014 は PubStrArg0 = "3"（仕掛り）で開く: 売上済みの車両は並ばない</summary>
    <Fact>
    Public Sub StockList_Status3ListsOnlyUnsoldCars()
        Using data As New TestData()
            S_AddStockCars(data)
            Dim LstKeys As New List(Of String)
            ' PubStrArg0 is set before the dialog is built, and the dialog is opened directly with
            ' ShowDialog; the empty pick closes it once the keys are read.
            ComMjVariable.PubStrArg0 = "3"
            S_OnList(data, "", LstKeys)
            Using dlg As New ComFrmDtZaikoCarLine()
                dlg.ShowDialog()
            End Using
            Assert.Equal(New String() {"2"}, LstKeys.ToArray())
        End Using
    End Sub

    ''' <summary>〒辞書参照を選ばずに閉じると、入力済の住所はそのまま</summary>
    <Fact>
    Public Sub PostDictionary_ClosedWithoutChoice_KeepsTypedAddress()
        Using data As New TestData()
            Dim frm As frm_Main = P_NewContract()
            frm.txtOwnerAddress.Text = "東町1-2-3"
            ' Closes the dictionary without a choice; a Nothing OnForm afterwards proves it opened
            ' as a modal form.
            data.OnForm = Sub(f As Form) f.Close()
            frm.BtnPostOwner.PerformClick()
            Assert.Null(data.OnForm)
            Assert.Equal("東町1-2-3", frm.txtOwnerAddress.Text)
        End Using
    End Sub

    <Fact>
    Public Sub F10_RefusesContractDateThatIsNoDate()
        Using data As New TestData()
            Dim frm As frm_Main = P_NewContract()
            frm.txtCarShamei.Text = "クラウン"
            ' Month 13 and day 40 make the date invalid; the save stops with the message, and
            ' PrtData stays empty.
            frm.txtDateContract.Text = "2024/13/40"
            TestData.Run(frm, "S_CmdF10KeyRun")
            Assert.Contains("契約日に誤りがあります。", data.Messages)
            Assert.Equal(0L, CLng(P_PrtScalar("SELECT COUNT(*) FROM TblDtContractOfCarBought")))
        End Using
    End Sub

End Class
