Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit
Imports NORRIDOR

''' <summary>NORRIDOR's own forms: the bulk-billing receivables and payments lists, the tax-rate form.</summary>
Public Class ListTests

    Private Shared Sub S_Key(ByVal frm As Form, ByVal name As String)
        MenuFolder.Press(frm.Controls.Find(name, True)(0))
    End Sub

    Private Shared Function P_Call(ByVal frm As Form, ByVal name As String, ParamArray args() As Object) As Object
        Return frm.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm, args)
    End Function

    <Fact>
    Public Sub ReceivablesListShowsExportsAndPrintsTheRows()
        Using m As New MenuFolder()
            Dim f = m.ShowMenu()
            Try
                m.Sql("AllData.mdb", "INSERT INTO TblMfCustomer (CustomerCd, CutomerName, DeleteFlg) VALUES (7, '山田商店', '0')")
                m.Sql("AllData.mdb", "INSERT INTO TblDtUrikakeDataHan (CustomerCd, KonkaiTargetYYYY, KonkaiTargetMM, KonkaiMaeSeikyuKin, KonkaiNukinKin, KonkaiKurikoshiKin, KonkaiOkaiageKin, KonkaiSeikyuTaxKin, KonkaiSeikyuKin, StartZankin, DeleteFlg) VALUES (7, '2026', '11', 1000, 400, 600, 2000, 200, 2800, 0, '0')")
                Dim csv As String = m.Exe("Urikake.csv")
                Dim rows As Integer = -1
                Dim printed As Boolean = False
                m.OnForm("ComRptUrikakeDataLineForm") = Sub(frm)
                                                            printed = True
                                                            frm.Close()
                                                        End Sub
                m.OnForm("ComFrmDtUrikakeLine") = Sub(frm)
                                                      S_Key(frm, "CmdFkey1")                    ' F1 表示
                                                      rows = CType(frm.Controls.Find("FpSpread1", True)(0), FarPoint.Win.Spread.FpSpread).ActiveSheet.RowCount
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
                Assert.Contains("5000", IO.File.ReadAllText(csv, Text.Encoding.Unicode).Replace(",", ""))
            Finally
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
