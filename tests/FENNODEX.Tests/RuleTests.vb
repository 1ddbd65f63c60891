Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' Rules the entry screen's jobs rest on: the grid and F8 per movement kind, and the line checks of F10.
''' </summary>
<Collection("FENNODEX forms")>
Public Class RuleTests

    Private Const CnDay As String = "2026/12/14"

    ''' <summary>F5 lays the grid out per movement kind: 入荷 shows the supplier columns and F8 仕入, 現在庫返品出庫
    ''' the return-to column and F8 返品, その他現在庫増 neither and no F8.</summary>
    <Fact>
    Public Sub TheGridAndF8FollowTheMovementKind()
        Using dlg As New Dialogs(), df As New DataFolder()
            S_SeedMasters(df)
            Dim frm As FENNODEX.frm_Main = P_OpenMain()
            For Each k In {New With {.Kubun = 1, .F8 = "F8:仕入", .Supplier = True, .ReturnTo = False},
                           New With {.Kubun = 501, .F8 = "F8:返品", .Supplier = False, .ReturnTo = True},
                           New With {.Kubun = 4, .F8 = "", .Supplier = False, .ReturnTo = False}}
                S_Start(frm, "2026/12/14", k.Kubun)
                Assert.Equal(k.F8, frm.CmdFkey8.Text)
                Assert.Equal(k.Supplier, frm.FpSpread1.ActiveSheet.Columns(16).Visible)     '仕入CD
                Assert.Equal(k.Supplier, frm.FpSpread1.ActiveSheet.Columns(25).Visible)     '単価
                Assert.Equal(k.ReturnTo, frm.FpSpread1.ActiveSheet.Columns(21).Visible)     '返先CD
                frm.CmdFkey11.PerformClick()                                                'F11 中止して次の区分へ
            Next
            frm.Close()
        End Using
    End Sub

    ''' <summary>F10 refuses a line whose product is not stock-managed, and one whose code is unknown: nothing is
    ''' written, and the line carries the reason.</summary>
    <Fact>
    Public Sub F10RefusesLinesWithoutAStockManagedProduct()
        Using dlg As New Dialogs(), df As New DataFolder()
            S_SeedMasters(df)
            df.Exec("UPDATE TblMfShohin SET ZikoKanriKbn = 0 WHERE IdKey = 102")
            Dim frm As FENNODEX.frm_Main = P_OpenMain()
            S_Start(frm, "2026/12/14", 4)
            S_Line(frm, 0, "102", "1")
            S_Line(frm, 1, "999", "1")
            frm.CmdFkey10.PerformClick()
            Application.DoEvents()
            Dim StrMsg0 As String = CStr(frm.FpSpread1.ActiveSheet.Cells(0, 28).Value & "")
            Dim StrMsg1 As String = CStr(frm.FpSpread1.ActiveSheet.Cells(1, 28).Value & "")
            Assert.Contains("入力 モード", frm.Text)
            frm.Close()
            Assert.NotEqual("", StrMsg0)
            Assert.NotEqual("", StrMsg1)
            Assert.Equal(0L, CLng(df.Scalar("SELECT COUNT(*) FROM TblDtZaikoIdou")))
        End Using
    End Sub

    ''' <summary>Started for 販売管理 (kind 2, as NORRIDOR starts it) the entry screen reads the Han product master and
    ''' books the stock under category 2.</summary>
    <Fact>
    Public Sub KindTwoUsesTheHanProductMaster()
        Using dlg As New Dialogs(), df As New DataFolder()
            df.Exec("INSERT INTO TblMfShohinHan (IdKey, Grp1, Grp2, Grp3, Grp4, HINMEI, HINMEI_HIDE, HINMEI_KANA, HINMEI_NOTE, PRICE, SP_PRICE1, SP_PRICE2, GENKA, UNIT_NM, MIN_UNIT, MAX_SHOSU, KazeiKbn, TaxHoho, TaxRitsu, ZikoKanriKbn, YobiNum1, YobiNum2, YobiNum3, SortId, DeleteFlg, BarCode) VALUES (201, '', '', '', '', 'ワイパー', 'ワイパー', 'ﾜｲﾊﾟｰ', '', 1500, 0, 0, 700, '本', 1, 0, 1, 1, 10, 1, 0, 0, 0, 1, '0', '4900000000201')")
            FENNODEX.ComMjVariable.PubStrCtrl002 = "2"
            Dim frm As FENNODEX.frm_Main = P_OpenMain()
            S_Start(frm, CnDay, 4)
            S_Line(frm, 0, "201", "2")
            Assert.Equal("ワイパー", CStr(frm.FpSpread1.ActiveSheet.Cells(0, 7).Value))
            frm.CmdFkey10.PerformClick()
            Application.DoEvents()
            frm.Close()
            Assert.Equal(2.0, CDbl(df.Scalar("SELECT ZaikoNow FROM TblDtZaiko WHERE IdKey = 201 AND CategoryId = 2")))
        End Using
    End Sub

    ''' <summary>Ctrl+F1 switches the entry to barcodes: F5 then shows the barcode column instead of the code, and a
    ''' scanned barcode finds its product (code and name) for the line.</summary>
    <Fact>
    Public Sub CtrlF1SwitchesToBarcodeEntry()
        Using dlg As New Dialogs(), df As New DataFolder()
            S_SeedMasters(df)
            Dim frm As FENNODEX.frm_Main = P_OpenMain()
            frm.RbtnIdKey.Checked = True
            P_Call(frm, "frm_Main_KeyDown", frm, New KeyEventArgs(Keys.F1 Or Keys.Control))
            Assert.True(frm.RbtnBarCode.Checked)
            S_Start(frm, CnDay, 4)
            Assert.True(frm.FpSpread1.ActiveSheet.Columns(4).Visible)          'BarCode
            Assert.False(frm.FpSpread1.ActiveSheet.Columns(3).Visible)         'CODE
            frm.FpSpread1.ActiveSheet.Cells(0, 4).Value = "4900000000102"
            P_Call(frm, "P_LeaveCellProc", 0, 4)
            Assert.Equal("102", CStr(frm.FpSpread1.ActiveSheet.Cells(0, 3).Value))
            Assert.Equal("不凍液", CStr(frm.FpSpread1.ActiveSheet.Cells(0, 7).Value))
            frm.Close()
        End Using
    End Sub

End Class
