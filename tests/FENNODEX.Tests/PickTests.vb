Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' The pickers the entry screen opens from a grid line: F8 supplier (入荷) through the customer list, F6 product
''' through the product search.
''' </summary>
<Collection("FENNODEX forms")>
Public Class PickTests

    ''' <summary>Trade kinds (TblMfCommon group 15) and one supplier of the kind the supplier list opens on: the
    ''' third in the combo's order (it selects index 3 after ALL).</summary>
    Private Shared Sub S_SeedSupplier(ByVal df As DataFolder)
        For Each r As String In {"1,'得意先'", "2,'仕入先'", "3,'その他'"}
            If CLng(df.Scalar("SELECT COUNT(*) FROM TblMfCommon WHERE GRP_CD = 15 AND DTL_CD = " & r.Split(","c)(0))) = 0 Then
                df.Exec("INSERT INTO TblMfCommon (GRP_CD, DTL_CD, DTL_NM, SORT_ID, DeleteFlg) VALUES (15," & r & "," & r.Split(","c)(0) & ",'0')")
            End If
        Next
        Dim StrKbn As String = CStr(df.Scalar("SELECT DTL_CD FROM TblMfCommon WHERE GRP_CD = 15 AND DeleteFlg = '0' ORDER BY SORT_ID, DTL_KN, DTL_NM, DTL_CD LIMIT 1 OFFSET 2"))
        df.Exec("INSERT INTO TblMfCustomer (CustomerCd, CutomerName, CustomerKana, KbnTraide, KbnCustomer, BillKubun, DeleteFlg) VALUES (500, '山田部品商会', 'ﾔﾏﾀﾞﾌﾞﾋﾝｼｮｳｶｲ', '" & StrKbn & "', '0', '1', '0')")
    End Sub

    ''' <summary>F8 on a 入荷 line opens the customer list on suppliers; the one chosen (F1 list, F5 select) fills the
    ''' line's supplier code and name, and the line saves with it. The list opens at the size of the screen's DPI factor,
    ''' which frm_Main's Load sets.</summary>
    <Fact>
    Public Sub F8PicksTheSupplierOfAnArrivalLine()
        Using dlg As New Dialogs(), df As New DataFolder()
            S_SeedMasters(df)
            S_SeedSupplier(df)
            Dim IntRows As Integer = -1
            Dim SizList As Drawing.Size
            dlg.OnForm = Sub(f As Form)
                             Dim cus As FENNODEX.ComFrmMfCustomerLine = TryCast(f, FENNODEX.ComFrmMfCustomerLine)
                             If cus Is Nothing Then Return
                             SizList = cus.Size
                             cus.CmdFkey1.PerformClick()
                             IntRows = cus.FpSpread1.ActiveSheet.RowCount
                             cus.FpSpread1.ActiveSheet.SetActiveCell(0, 1)
                             cus.CmdFkey5.PerformClick()
                         End Sub
            Dim frm As FENNODEX.frm_Main = P_OpenMain()
            S_Start(frm, "2026/12/14", 1)                           '1: 入荷
            Assert.Equal("F8:仕入", frm.CmdFkey8.Text)
            S_Line(frm, 0, "101", "4")
            frm.FpSpread1.ActiveSheet.SetActiveCell(0, 15)
            frm.CmdFkey8.PerformClick()
            Application.DoEvents()
            Assert.Empty(dlg.Errors)
            Assert.InRange(SizList.Width, 700, 2000)
            Assert.InRange(SizList.Height, 500, 2000)
            Assert.Equal(1, IntRows)
            Assert.Equal("500", CStr(frm.FpSpread1.ActiveSheet.Cells(0, 16).Value))
            Assert.Equal("山田部品商会", CStr(frm.FpSpread1.ActiveSheet.Cells(0, 24).Value))
            frm.CmdFkey10.PerformClick()
            Application.DoEvents()
            frm.Close()
            Assert.Equal(500L, CLng(df.Scalar("SELECT ShiiresakiCd FROM TblDtZaikoIdou WHERE IdKey = 101")))
        End Using
    End Sub

    ''' <summary>The row of a list grid whose cells hold the text.</summary>
    Private Shared Function P_RowOf(ByVal spd As FarPoint.Win.Spread.FpSpread, ByVal InStr As String) As Integer
        With spd.ActiveSheet
            For r As Integer = 0 To .RowCount - 1
                For c As Integer = 0 To .ColumnCount - 1
                    If CStr(.Cells(r, c).Value & "") = InStr Then Return r
                Next
            Next
        End With
        Return -1
    End Function

    ''' <summary>F6 on a line opens the product search; the product chosen there (F1 list, F5 select) fills the line's
    ''' code and name, and its quantity takes the product's decimals (MAX_SHOSU 2: 1.255 is kept as 1.26).</summary>
    <Fact>
    Public Sub F6PicksTheProductOfALine_TheQuantityTakesItsDecimals()
        Using dlg As New Dialogs(), df As New DataFolder()
            S_SeedMasters(df)
            dlg.OnForm = Sub(f As Form)
                             Dim shn As FENNODEX.ComFrmMfShohinLine = TryCast(f, FENNODEX.ComFrmMfShohinLine)
                             If shn Is Nothing Then Return
                             shn.CmdFkey1.PerformClick()
                             shn.FpSpread1.ActiveSheet.SetActiveCell(P_RowOf(shn.FpSpread1, "102"), 0)
                             shn.CmdFkey5.PerformClick()
                         End Sub
            Dim frm As FENNODEX.frm_Main = P_OpenMain()
            S_Start(frm, "2026/12/14", 4)
            frm.FpSpread1.ActiveSheet.Cells(0, 11).Value = "1.255"
            frm.FpSpread1.ActiveSheet.SetActiveCell(0, 2)
            frm.CmdFkey6.PerformClick()
            Application.DoEvents()
            Assert.Empty(dlg.Errors)
            Assert.Equal("102", CStr(frm.FpSpread1.ActiveSheet.Cells(0, 3).Value))
            Assert.Equal("不凍液", CStr(frm.FpSpread1.ActiveSheet.Cells(0, 7).Value))
            Assert.Equal("1.26", CStr(frm.FpSpread1.ActiveSheet.Cells(0, 11).Value))
            frm.Close()
        End Using
    End Sub

    ''' <summary>The product search's F8 with a label layout chosen (30 per A4) makes the label work table and shows
    ''' the label report with a page.</summary>
    <Fact>
    Public Sub ProductSearchF8PrintsBarcodeLabels()
        Using dlg As New Dialogs(), df As New DataFolder()
            S_SeedMasters(df)
            Dim IntPages As Integer = -1
            dlg.OnForm = Sub(f As Form)
                             If f.Name = "ComFrmEtcSelect" Then
                                 CType(f.Controls.Find("Rbtn1", True)(0), RadioButton).Checked = True   'バーコード(A4 30枚)
                                 CType(f.Controls.Find("CmdFkey10", True)(0), Button).PerformClick()
                             ElseIf TypeOf f Is FENNODEX.ComRptShohinBarCodeForm Then
                                 IntPages = CType(f, FENNODEX.ComRptShohinBarCodeForm).Viewer1.Document.Pages.Count
                                 f.Close()
                             End If
                         End Sub
            FENNODEX.ComMjVariable.PubStrCtrl010 = "TblMfShohin"
            FENNODEX.ComMjVariable.PubBlnCtrl001 = True
            Dim shn As New FENNODEX.ComFrmMfShohinLine()
            shn.Show()
            Application.DoEvents()
            shn.CmdFkey1.PerformClick()
            shn.CmdFkey8.PerformClick()
            Application.DoEvents()
            shn.Close()
            Assert.Empty(dlg.Errors)
            Assert.Empty(dlg.Messages)                              'ラベル作業表の作成・読込でエラーなし
            Assert.True(IntPages > 0, "label pages")
        End Using
    End Sub

    ''' <summary>Each label's note is the product code in angle brackets and the internal name, as the product
    ''' search's single-layout labels write it.</summary>
    <Fact>
    Public Sub ProductSearchF8LabelNoteIsTheCodeAndTheInternalName()
        Using dlg As New Dialogs(), df As New DataFolder()
            S_SeedMasters(df)
            dlg.OnForm = Sub(f As Form)
                             If f.Name = "ComFrmEtcSelect" Then
                                 CType(f.Controls.Find("Rbtn1", True)(0), RadioButton).Checked = True   'バーコード(A4 30枚)
                                 CType(f.Controls.Find("CmdFkey10", True)(0), Button).PerformClick()
                             ElseIf TypeOf f Is FENNODEX.ComRptShohinBarCodeForm Then
                                 f.Close()
                             End If
                         End Sub
            FENNODEX.ComMjVariable.PubStrCtrl010 = "TblMfShohin"
            FENNODEX.ComMjVariable.PubBlnCtrl001 = True
            Dim shn As New FENNODEX.ComFrmMfShohinLine()
            shn.Show()
            Application.DoEvents()
            shn.CmdFkey1.PerformClick()
            shn.CmdFkey8.PerformClick()
            Application.DoEvents()
            shn.Close()
            Dim StrTemp As String = FENNODEX.ComMjVariable.PubStrTmpFullName1.Replace("\", "/")
            Dim StrNotes As String = CStr(df.Scalar("SELECT Note01 || '|' || Note02 FROM TmpShohinBarCode45 WHERE SortID = 1", StrTemp))
            Assert.Contains("<101>エンジンオイル|", StrNotes & "|")
            Assert.Contains("<102>不凍液|", StrNotes & "|")
        End Using
    End Sub

    ''' <summary>The customer list's F7 CSV to a file that exists already: はい to the overwrite question writes the list.</summary>
    <Fact>
    Public Sub CustomerListCsvOverwritesAnExistingFileOnYes()
        Using dlg As New Dialogs(), df As New DataFolder()
            S_SeedMasters(df)
            S_SeedSupplier(df)
            Dim StrFile As String = IO.Path.Combine(df.Path, "customers.txt")
            IO.File.WriteAllText(StrFile, "old")
            Dim cus As New FENNODEX.ComFrmMfCustomerLine()
            cus.Show()
            Application.DoEvents()
            Try
                cus.CmdFkey1.PerformClick()
                P_Call(cus, "P_PutCsvData", StrFile, 0)
            Finally
                cus.Close()
            End Try
            Assert.Contains("山田部品商会", IO.File.ReadAllText(StrFile))
        End Using
    End Sub

    ''' <summary>The sales-data list (return source, F8 on a 売上 line) refuses a data No below the Integer range with a
    ''' message, as it refuses one above it.</summary>
    <Fact>
    Public Sub SalesListF1RefusesADataNoBelowTheIntegerRange()
        Using dlg As New Dialogs(), df As New DataFolder()
            FENNODEX.ComMjVariable.PubStrCtrl001 = "1000"
            Dim lst As New FENNODEX.ComFrmDtOrderLineV()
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

End Class
