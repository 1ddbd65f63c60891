Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' Steps the tests share: the masters a movement needs, the entry screen's header (date, kind, F5) and one grid line
''' (code and quantity, checked by the screen's own cell-leave routine as when the cursor leaves the cell).
''' </summary>
Friend Module Flow

    ''' <summary>Calls a private member of a form (the routine its event handler or key runs).</summary>
    Public Function P_Call(ByVal InObj As Object, ByVal InStrName As String, ParamArray InArgs() As Object) As Object
        Return InObj.GetType().GetMethod(InStrName, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(InObj, InArgs)
    End Function

    ''' <summary>Two stock-managed products: 101 (no decimals) and 102 (2 decimals). The movement kinds ship with the schema.</summary>
    Public Sub S_SeedMasters(ByVal df As DataFolder)
        df.Exec("INSERT INTO TblMfShohin (IdKey, Grp1, Grp2, Grp3, Grp4, HINMEI, HINMEI_HIDE, HINMEI_KANA, HINMEI_NOTE, PRICE, SP_PRICE1, SP_PRICE2, GENKA, UNIT_NM, MIN_UNIT, MAX_SHOSU, KazeiKbn, TaxHoho, TaxRitsu, ZikoKanriKbn, YobiNum1, YobiNum2, YobiNum3, SortId, DeleteFlg, BarCode) VALUES (101, '', '', '', '', 'エンジンオイル', 'エンジンオイル', 'ｴﾝｼﾞﾝｵｲﾙ', '', 1200, 0, 0, 800, 'L', 1, 0, 1, 1, 10, 1, 0, 0, 0, 1, '0', '4900000000101')")
        df.Exec("INSERT INTO TblMfShohin (IdKey, Grp1, Grp2, Grp3, Grp4, HINMEI, HINMEI_HIDE, HINMEI_KANA, HINMEI_NOTE, PRICE, SP_PRICE1, SP_PRICE2, GENKA, UNIT_NM, MIN_UNIT, MAX_SHOSU, KazeiKbn, TaxHoho, TaxRitsu, ZikoKanriKbn, YobiNum1, YobiNum2, YobiNum3, SortId, DeleteFlg, BarCode) VALUES (102, '', '', '', '', '不凍液', '不凍液', 'ﾌﾄｳｴｷ', '', 900, 0, 0, 500, 'L', 1, 2, 1, 1, 10, 1, 0, 0, 0, 2, '0', '4900000000102')")
    End Sub

    ''' <summary>Opens the entry screen (its Load reads the start arguments set by <see cref="DataFolder"/>).</summary>
    Public Function P_OpenMain() As FENNODEX.frm_Main
        Dim frm As New FENNODEX.frm_Main()
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    ''' <summary>Header: date and movement kind, then F5 (start).</summary>
    Public Sub S_Start(ByVal frm As FENNODEX.frm_Main, ByVal InStrDay As String, ByVal InIntKubun As Integer)
        frm.txtNyuShukoDay.Text = InStrDay
        frm.CmbKubun.SelectedIndex = FENNODEX.ComMjComboBox.P_SearchComboCode(InIntKubun, frm.CmbKubun)
        frm.CmdFkey5.PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>One grid line: product code (column 3) and quantity (column 11), each checked as the cell is left.</summary>
    Public Sub S_Line(ByVal frm As FENNODEX.frm_Main, ByVal InIntRow As Integer, ByVal InStrCode As String, ByVal InStrSu As String)
        If frm.FpSpread1.ActiveSheet.RowCount <= InIntRow Then P_Call(frm, "S_SpdAddRow", InIntRow)
        frm.FpSpread1.ActiveSheet.Cells(InIntRow, 3).Value = InStrCode
        P_Call(frm, "P_LeaveCellProc", InIntRow, 3)
        frm.FpSpread1.ActiveSheet.Cells(InIntRow, 11).Value = InStrSu
        P_Call(frm, "P_LeaveCellProc", InIntRow, 11)
    End Sub

End Module
