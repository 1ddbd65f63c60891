' Fills the FpSpread1 detail sheet of this form in three ways. S_SpdAddRow inserts one row with
' default values. P_FormSet rebuilds the whole sheet from the shared Pub arrays held in memory.
' P_FormSetTeikei reads the rows of one template number from the data database and either replaces
' the sheet or appends to it. All three write largely the same column numbers, so a column that is
' added or moved must be changed in each. Sheet rows are 0-based while the Pub arrays are read
' from index 1.
Option Strict Off
Option Explicit On

Imports FarPoint.Win
Imports FarPoint.Win.Spread.CellType

Partial Public Class frm_SubMember
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inserts one row at InIntRow, pushing the rows at and below it down by one, then gives the
    ''' detail columns their starting values.
    ''' </summary>
    Private Sub S_SpdAddRow(ByVal InIntRow As Integer)

        '行幅の設定
        FpSpread1.ActiveSheet.AddRows(InIntRow, 1)
        ' Every row height in this file is the same base height scaled by PubDblAdjustFactor, so
        ' inserted and loaded rows look alike.
        FpSpread1.ActiveSheet.Rows(InIntRow).Height = ObjCnIntSpdRowHeight * PubDblAdjustFactor

        ' Columns 2 and 37 both hold the product key, 0 here, and column 38 starts at 0, the same
        ' pattern the two loading methods use.
        FpSpread1.ActiveSheet.Cells(InIntRow, 2).Value = 0
        FpSpread1.ActiveSheet.Cells(InIntRow, 37).Value = 0
        FpSpread1.ActiveSheet.Cells(InIntRow, 38).Value = 0
        FpSpread1.ActiveSheet.Cells(InIntRow, 4).Value = "" 'Grp1
        FpSpread1.ActiveSheet.Cells(InIntRow, 5).Value = "" 'Grp2
        FpSpread1.ActiveSheet.Cells(InIntRow, 6).Value = "" '品名
        FpSpread1.ActiveSheet.Cells(InIntRow, 7).Value = 0 '単価
        FpSpread1.ActiveSheet.Cells(InIntRow, 8).Value = 0 '原価 
        FpSpread1.ActiveSheet.Cells(InIntRow, 9).Value = 0 '数量
        FpSpread1.ActiveSheet.Cells(InIntRow, 10).Value = "" '単位
        FpSpread1.ActiveSheet.Cells(InIntRow, 11).Value = 0 '金額
        FpSpread1.ActiveSheet.Cells(InIntRow, 12).Value = 0 '最小単位
        FpSpread1.ActiveSheet.Cells(InIntRow, 13).Value = 0 '小数点以下桁数
        ' Column 14 holds the text P_TransComboConst_KazeiKbn returns for code 1, while column 24
        ' below holds the code 1 itself; all three methods keep these two columns in step.
        FpSpread1.ActiveSheet.Cells(InIntRow, 14).Value = P_TransComboConst_KazeiKbn(1) '課税区分
        FpSpread1.ActiveSheet.Cells(InIntRow, 15).Value = 0 '比較数 1
        FpSpread1.ActiveSheet.Cells(InIntRow, 16).Value = 0 '比較数 2
        FpSpread1.ActiveSheet.Cells(InIntRow, 17).Value = 0 '比較数 3
        FpSpread1.ActiveSheet.Cells(InIntRow, 18).Value = "" '比較記号 1
        FpSpread1.ActiveSheet.Cells(InIntRow, 19).Value = "" '比較記号 2
        FpSpread1.ActiveSheet.Cells(InIntRow, 20).Value = "" '比較記号 3
        FpSpread1.ActiveSheet.Cells(InIntRow, 21).Value = "" '品名
        FpSpread1.ActiveSheet.Cells(InIntRow, 22).Value = "" '品名
        FpSpread1.ActiveSheet.Cells(InIntRow, 23).Value = "" '品名
        FpSpread1.ActiveSheet.Cells(InIntRow, 24).Value = 1        '課税区分
        ' Tax processing and tax rate come from the project-wide values here, whereas loaded rows
        ' take them per row.
        FpSpread1.ActiveSheet.Cells(InIntRow, 25).Value = PubMyPrjIntZeishori          '税処理
        FpSpread1.ActiveSheet.Cells(InIntRow, 26).Value = PubMyPrjDblZeiritsu          '税率
        FpSpread1.ActiveSheet.Cells(InIntRow, ObjCnIntSpdRowHeight).Value = 0        '在庫管理区分(Debug時注意！)
        FpSpread1.ActiveSheet.Cells(InIntRow, 28).Value = 0        '下代
        FpSpread1.ActiveSheet.Cells(InIntRow, 29).Value = 0       '上代
        FpSpread1.ActiveSheet.Cells(InIntRow, 30).Value = 0       '合計原価
        FpSpread1.ActiveSheet.Cells(InIntRow, 31).Value = 0
        FpSpread1.ActiveSheet.Cells(InIntRow, 32).Value = 0
        ' The template slip number is copied from frm_Main's order number text, and the block
        ' number is 0 for an inserted row.
        FpSpread1.ActiveSheet.Cells(InIntRow, 33).Value = frm_Main.txtOrderNo.Text      '定型伝票番号
        FpSpread1.ActiveSheet.Cells(InIntRow, 34).Value = 0                       'ブロック番号
        FpSpread1.ActiveSheet.Cells(InIntRow, 35).Value = ""    'Grp3
        FpSpread1.ActiveSheet.Cells(InIntRow, 36).Value = ""    'Grp4

    End Sub

    ''' <summary>
    ''' Rebuilds the sheet with one row per array index from 1 to PubIntMemberMax. If that maximum
    ''' is 0 or less the loop does not run and the sheet is left empty, but the total labels are
    ''' still copied. The return value is never assigned, so callers get 0.
    ''' </summary>
    Private Function P_FormSet() As Integer

        Dim IntRow As Integer

        ' Clears every existing row so nothing from an earlier load remains before the rows are
        ' rebuilt.
        FpSpread1.Sheets(0).RowCount = 0

        For IntRow = 1 To PubIntMemberMax
            '行数の追加()
            FpSpread1.Sheets(0).RowCount = IntRow
            FpSpread1.ActiveSheet.Rows(IntRow - 1).Height = ObjCnIntSpdRowHeight * PubDblAdjustFactor

            FpSpread1.ActiveSheet.Cells(IntRow - 1, 2).Value = PubIntMfShohinIdKey(IntRow)
            FpSpread1.ActiveSheet.Cells(IntRow - 1, 37).Value = PubIntMfShohinIdKey(IntRow)
            FpSpread1.ActiveSheet.Cells(IntRow - 1, 38).Value = 0
            FpSpread1.ActiveSheet.Cells(IntRow - 1, 4).Value = PubStrGrp1(IntRow)                       'グループ１
            FpSpread1.ActiveSheet.Cells(IntRow - 1, 5).Value = PubStrGrp2(IntRow)                       'グループ２
            FpSpread1.ActiveSheet.Cells(IntRow - 1, 6).Value = PubStrHINMEI(IntRow)                      '品名
            ' Price and cost are stored as strings formatted with "#,##0" plus the decimal suffix
            ' P_GetNumFormatShosu returns for the price-decimals combo index on frm_Main; quantity
            ' uses the row's own PubIntMAX_SHOSU instead.
            FpSpread1.ActiveSheet.Cells(IntRow - 1, 7).Value = P_NumFormatVB(CStr(PubDblPRICE(IntRow)), "#,##0" & P_GetNumFormatShosu((frm_Main.CmbMeisaiTankaShosu.SelectedIndex)))                     '単価
            FpSpread1.ActiveSheet.Cells(IntRow - 1, 8).Value = P_NumFormatVB(CStr(PubDblGENKA(IntRow)), "#,##0" & P_GetNumFormatShosu((frm_Main.CmbMeisaiTankaShosu.SelectedIndex)))   '原価
            FpSpread1.ActiveSheet.Cells(IntRow - 1, 9).Value = P_NumFormatVB(CStr(PubDblSuryo(IntRow)), "#,##0" & P_GetNumFormatShosu(PubIntMAX_SHOSU(IntRow))) '数量

            ' Cell types are replaced only when PubIntJobMode is 2 or 3 and ObjIntJobMode is 1 to
            ' 6; in any other mode columns 7 to 9 keep the cell type they already had.
            If ((PubIntJobMode = 2 Or PubIntJobMode = 3) And _
              (ObjIntJobMode = 1 Or ObjIntJobMode = 2 Or _
              ObjIntJobMode = 3 Or ObjIntJobMode = 4 Or _
              ObjIntJobMode = 5 Or ObjIntJobMode = 6)) Then
                ' Index 1 picks ObjNumEntryShosu1 and index 2 picks ObjNumEntryShosu2. Any other
                ' index, including 0 or -1 when nothing is selected, falls back to
                ' ObjNumEntryShosu0. Cost below uses the same selection, so price and cost stay
                ' alike.
                Select Case Int(frm_Main.CmbMeisaiTankaShosu.SelectedIndex)
                    Case Is = 1
                        FpSpread1.ActiveSheet.Cells(IntRow - 1, 7).CellType = ObjNumEntryShosu1
                    Case Is = 2
                        FpSpread1.ActiveSheet.Cells(IntRow - 1, 7).CellType = ObjNumEntryShosu2
                    Case Else
                        FpSpread1.ActiveSheet.Cells(IntRow - 1, 7).CellType = ObjNumEntryShosu0
                End Select

                Select Case Int(frm_Main.CmbMeisaiTankaShosu.SelectedIndex)
                    Case Is = 1
                        FpSpread1.ActiveSheet.Cells(IntRow - 1, 8).CellType = ObjNumEntryShosu1
                    Case Is = 2
                        FpSpread1.ActiveSheet.Cells(IntRow - 1, 8).CellType = ObjNumEntryShosu2
                    Case Else
                        FpSpread1.ActiveSheet.Cells(IntRow - 1, 8).CellType = ObjNumEntryShosu0
                End Select


                ' Quantity also accepts 3; for example MAX_SHOSU 3 picks ObjNumEntryShosu3, while
                ' 0 or 4 falls to ObjNumEntryShosu0.
                Select Case PubIntMAX_SHOSU(IntRow)
                    Case Is = 1
                        FpSpread1.ActiveSheet.Cells(IntRow - 1, 9).CellType = ObjNumEntryShosu1
                    Case Is = 2
                        FpSpread1.ActiveSheet.Cells(IntRow - 1, 9).CellType = ObjNumEntryShosu2
                    Case Is = 3
                        FpSpread1.ActiveSheet.Cells(IntRow - 1, 9).CellType = ObjNumEntryShosu3
                    Case Else
                        FpSpread1.ActiveSheet.Cells(IntRow - 1, 9).CellType = ObjNumEntryShosu0
                End Select
            End If

            ' The amount is formatted with no decimal places, whatever the combo selection is.
            FpSpread1.ActiveSheet.Cells(IntRow - 1, 11).Value = P_NumFormatVB(CStr(PubDblTotalPRICE(IntRow)), "#,##0")   '金額
            FpSpread1.ActiveSheet.Cells(IntRow - 1, 10).Value = PubStrUNIT_NM(IntRow)            '単位
            FpSpread1.ActiveSheet.Cells(IntRow - 1, 12).Value = PubDblMIN_UNIT(IntRow)           '最小単位
            FpSpread1.ActiveSheet.Cells(IntRow - 1, 13).Value = PubIntMAX_SHOSU(IntRow)          '小数点以下桁数
            ' Columns 14 and 24 are filled from the same array entry, one through
            ' P_TransComboConst_KazeiKbn and one as the raw code.
            FpSpread1.ActiveSheet.Cells(IntRow - 1, 14).Value = P_TransComboConst_KazeiKbn(PubMyPrjIntKazeiKbn(IntRow))    '課税区分
            FpSpread1.ActiveSheet.Cells(IntRow - 1, 15).Value = PubDblYobiNum1(IntRow)           '比較数 1
            FpSpread1.ActiveSheet.Cells(IntRow - 1, 16).Value = PubDblYobiNum2(IntRow)           '比較数 2
            FpSpread1.ActiveSheet.Cells(IntRow - 1, 17).Value = PubDblYobiNum3(IntRow)           '比較数 3
            FpSpread1.ActiveSheet.Cells(IntRow - 1, 18).Value = PubStrYobiText1(IntRow)          '比較記号 1
            FpSpread1.ActiveSheet.Cells(IntRow - 1, 19).Value = PubStrYobiText2(IntRow)          '比較記号 2
            FpSpread1.ActiveSheet.Cells(IntRow - 1, 20).Value = PubStrYobiText3(IntRow)          '比較記号 3
            FpSpread1.ActiveSheet.Cells(IntRow - 1, 21).Value = PubStrHINMEI_KANA(IntRow)        '品名  
            FpSpread1.ActiveSheet.Cells(IntRow - 1, 22).Value = PubStrHINMEI_HIDE(IntRow)        '品名  
            FpSpread1.ActiveSheet.Cells(IntRow - 1, 23).Value = PubStrHINMEI_NOTE(IntRow)        '品名  
            FpSpread1.ActiveSheet.Cells(IntRow - 1, 24).Value = PubMyPrjIntKazeiKbn(IntRow)        '課税区分  
            FpSpread1.ActiveSheet.Cells(IntRow - 1, 25).Value = PubMyPrjIntTaxHoho(IntRow)        '税処理（端数処理）
            FpSpread1.ActiveSheet.Cells(IntRow - 1, 26).Value = PubMyPrjDblTaxRitsu(IntRow)        '税率
            FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjCnIntSpdRowHeight).Value = PubIntZaikoKanriKbn(IntRow)        '在庫管理区分  
            FpSpread1.ActiveSheet.Cells(IntRow - 1, 28).Value = PubDblTotalSP_PRICE1(IntRow)        '下代
            FpSpread1.ActiveSheet.Cells(IntRow - 1, 29).Value = PubDblTotalSP_PRICE2(IntRow)       '上代 
            FpSpread1.ActiveSheet.Cells(IntRow - 1, 30).Value = PubDblTotalGENKA(IntRow)       '合計原価 
            FpSpread1.ActiveSheet.Cells(IntRow - 1, 31).Value = PubDblSP_PRICE1(IntRow)
            FpSpread1.ActiveSheet.Cells(IntRow - 1, 32).Value = PubDblSP_PRICE2(IntRow)
            FpSpread1.ActiveSheet.Cells(IntRow - 1, 33).Value = frm_Main.txtOrderNo.Text      '定型伝票番号
            ' The block number is the 1-based array index, so row 0 gets block 1 and row 4 gets
            ' block 5.
            FpSpread1.ActiveSheet.Cells(IntRow - 1, 34).Value = IntRow                       'ブロック番号
            FpSpread1.ActiveSheet.Cells(IntRow - 1, 35).Value = PubStrGrp3(IntRow)       'Grp3
            FpSpread1.ActiveSheet.Cells(IntRow - 1, 36).Value = PubStrGrp4(IntRow)       'Grp4

            ' 2004/5/17 Add Start
            If PubIntZaikoKanriKbn(IntRow) = 0 Then
                ' Column 39 stays blank for stock-management class 0 and shows "対象" for any other
                ' value, such as 1 or 2.
                FpSpread1.ActiveSheet.Cells(IntRow - 1, 39).Value = ""
            Else
                FpSpread1.ActiveSheet.Cells(IntRow - 1, 39).Value = "対象"
            End If
            ' 2004/5/17 Add End
        Next

        ' The labels are copied after every row is filled and show whatever text frm_Main holds at
        ' call time, so frm_Main's totals must already be current.
        lblTax.Text = frm_Main.lblTotalTaxGakuLabel.Text '課税区分
        lblTaxInfo.Text = frm_Main.lblTaxInfo.Text '課税区分
        lblTotalGijutsu.Text = frm_Main.lblTotalGijutsu.Text
        lblTotalBuhin.Text = frm_Main.lblTotalBuhin.Text
        lblTotalSonota.Text = frm_Main.lblTotalSonota.Text
        lblTotalNebiki.Text = frm_Main.lblTotalNebiki.Text
        lblTotalZeiHoken.Text = frm_Main.lblTotalZeiHoken.Text
        lblTotalTaxGaku.Text = frm_Main.lblTotalTaxGaku.Text
        lblTotalGokeiGaku.Text = frm_Main.lblTotalGokeiGaku.Text
    End Function
    ''' <summary>
    ''' Loads the rows of template InIntIndex into the sheet, either replacing it or appending to
    ''' it. Returns False only when this call had to open the database and opening failed. Returns
    ''' True after the rows are loaded and S_ReCalc has run. An exception while reading reaches the
    ''' caller after the Finally block, and S_ReCalc is then skipped.
    ''' </summary>
    Private Function P_FormSetTeikei(ByVal InIntIndex As Integer, ByVal InIntStartRow As Integer, ByVal InStrMfReadKbn As String) As Boolean

        Dim BlnOpenMode As Boolean
        Dim BlnMfDataNoExist As Boolean
        Dim ObjCmdDat As OleDb.OleDbCommand
        Dim ObjAdoDtr As OleDb.OleDbDataReader
        Dim IntRow As Integer
        Dim IntSuryo, Int_GENKA As Integer

        ' Setting False first makes the early Exit Function below return False.
        P_FormSetTeikei = False 'ファンクションのキャンセルおよび戻り値の設定
        ' Records whether this call opened the database, so the Finally block closes only a
        ' connection opened here; one opened by the caller stays open.
        BlnOpenMode = False
        Dim strSql1, strSql2, strSql3, StrSql4, strMSG1, strMSG2 As String

        '***** データベースOPEN *****
        If PubBlnOpenModeData = False Then
            ' On failure a message is shown and the function exits before any query runs or any
            ' sheet change is made.
            If P_JetMdbOpenDataMDB = False Then
                strMSG1 = "データベースOPENエラー"
                strMSG2 = "S"
                S_MsgBox(strMSG1, strMSG2, 1)
                Exit Function
            Else
                BlnOpenMode = True
            End If
        End If

        strSql1 = "SELECT * "
        strSql2 = "FROM " & ObjStrTargetTeikeiMeisai & " "
        ' The template number is an Integer concatenated into the WHERE clause. Ordering by BlcNo
        ' means the block-0 record is read first and the sheet rows follow block order.
        StrSql4 = "WHERE (TeikeiNo=" & CStr(InIntIndex) & ") "
        strSql3 = "ORDER BY BlcNo;"

        'データDB接続
        ObjCmdDat = New OleDb.OleDbCommand(strSql1 & strSql2 & StrSql4 & strSql3, PubCnDat)
        ' The reader is opened on PubCnDat before the Try block, so the Finally cleanup covers
        ' only failures that happen after it has opened.
        ObjAdoDtr = ObjCmdDat.ExecuteReader
        Try
        ' A start row of 0 empties the sheet and loads from row 0. Any other value appends, and
        ' only zero versus nonzero matters.
        If InIntStartRow = 0 Then
            IntRow = 0
            '行数の追加()
            FpSpread1.Sheets(0).RowCount = IntRow
        Else
            ' Trace: with 5 rows, IntRow becomes 4. The first record raises it to 5, so RowCount
            ' stays 5 and row 4 is written. The first loaded record therefore overwrites the
            ' current last row, and the next record adds row 5.
            IntRow = FpSpread1.ActiveSheet.RowCount - 1
        End If

        Do Until ObjAdoDtr.Read = False

            ' A record with block 0 adds no sheet row; only its Suryo and GENKA are read into
            ' locals.
            If Int(String.Concat(ObjAdoDtr("BlcNo").ToString, "")) = 0 Then
                IntSuryo = Int(ObjAdoDtr("Suryo").ToString)
                Int_GENKA = Int(ObjAdoDtr("GENKA").ToString)
            Else

                '行数の追加()
                IntRow = IntRow + 1
                ' Each record with a nonzero block grows the sheet by one row and fills row IntRow
                ' - 1.
                FpSpread1.Sheets(0).RowCount = IntRow
                FpSpread1.ActiveSheet.Rows(IntRow - 1).Height = ObjCnIntSpdRowHeight * PubDblAdjustFactor

                ' Keys 2000000000 through 2000000012, thirteen values in all, never go to the
                ' master lookup and always take the values stored in the template.
                If CInt(ObjAdoDtr("MfShohinIdKey").ToString) <> 2000000000 And _
                   CInt(ObjAdoDtr("MfShohinIdKey").ToString) <> 2000000001 And _
                   CInt(ObjAdoDtr("MfShohinIdKey").ToString) <> 2000000002 And _
                   CInt(ObjAdoDtr("MfShohinIdKey").ToString) <> 2000000003 And _
                   CInt(ObjAdoDtr("MfShohinIdKey").ToString) <> 2000000004 And _
                   CInt(ObjAdoDtr("MfShohinIdKey").ToString) <> 2000000005 And _
                   CInt(ObjAdoDtr("MfShohinIdKey").ToString) <> 2000000006 And _
                   CInt(ObjAdoDtr("MfShohinIdKey").ToString) <> 2000000007 And _
                   CInt(ObjAdoDtr("MfShohinIdKey").ToString) <> 2000000008 And _
                   CInt(ObjAdoDtr("MfShohinIdKey").ToString) <> 2000000009 And _
                   CInt(ObjAdoDtr("MfShohinIdKey").ToString) <> 2000000010 And _
                   CInt(ObjAdoDtr("MfShohinIdKey").ToString) <> 2000000011 And _
                   CInt(ObjAdoDtr("MfShohinIdKey").ToString) <> 2000000012 Then
                    ' With "1", P_SetGetMfShohin tries to fill row IntRow - 1 from the product
                    ' master, and the stored values are used only if it returns False. Any other
                    ' InStrMfReadKbn always uses the stored values.
                    If InStrMfReadKbn = "1" Then
                        If P_SetGetMfShohin(CStr(CInt(ObjAdoDtr("MfShohinIdKey").ToString)), IntRow - 1, False, "") = False Then
                            BlnMfDataNoExist = True
                        Else
                            BlnMfDataNoExist = False
                        End If
                    Else
                        BlnMfDataNoExist = True
                    End If
                Else
                    BlnMfDataNoExist = True
                End If

                ' When the master lookup succeeded, none of the template columns below are
                ' written, so the row keeps what P_SetGetMfShohin put there.
                If BlnMfDataNoExist = True Then

                    FpSpread1.ActiveSheet.Cells(IntRow - 1, 2).Value = ObjAdoDtr("MfShohinIdKey").ToString
                    FpSpread1.ActiveSheet.Cells(IntRow - 1, 37).Value = ObjAdoDtr("MfShohinIdKey").ToString
                    FpSpread1.ActiveSheet.Cells(IntRow - 1, 38).Value = 0
                    FpSpread1.ActiveSheet.Cells(IntRow - 1, 4).Value = ObjAdoDtr("Grp1").ToString              'グループ１
                    FpSpread1.ActiveSheet.Cells(IntRow - 1, 5).Value = ObjAdoDtr("Grp2").ToString              'グループ２
                    FpSpread1.ActiveSheet.Cells(IntRow - 1, 6).Value = ObjAdoDtr("HINMEI").ToString            '品名
                    ' Here price and cost always use two decimals ("#,##0.00") whatever the
                    ' frm_Main combo selection is, while quantity follows the record's MAX_SHOSU.
                    FpSpread1.ActiveSheet.Cells(IntRow - 1, 7).Value = P_NumFormatVB(ObjAdoDtr("PRICE").ToString, "#,##0.00")              '単価
                    FpSpread1.ActiveSheet.Cells(IntRow - 1, 8).Value = P_NumFormatVB(ObjAdoDtr("GENKA").ToString, "#,##0.00")              '原価
                    FpSpread1.ActiveSheet.Cells(IntRow - 1, 9).Value = P_NumFormatVB(ObjAdoDtr("Suryo").ToString, "#,##0" & P_GetNumFormatShosu(Int(ObjAdoDtr("MAX_SHOSU").ToString)))     '数量

                    ' The mode condition matches P_FormSet, but only the quantity cell type is
                    ' changed here; price and cost keep their existing cell types.
                    If ((PubIntJobMode = 2 Or PubIntJobMode = 3) And _
                        (ObjIntJobMode = 1 Or ObjIntJobMode = 2 Or _
                        ObjIntJobMode = 3 Or ObjIntJobMode = 4 Or _
                        ObjIntJobMode = 5 Or ObjIntJobMode = 6)) Then
                        Select Case Int(ObjAdoDtr("MAX_SHOSU").ToString)
                            Case Is = 1
                                FpSpread1.ActiveSheet.Cells(IntRow - 1, 9).CellType = ObjNumEntryShosu1
                            Case Is = 2
                                FpSpread1.ActiveSheet.Cells(IntRow - 1, 9).CellType = ObjNumEntryShosu2
                            Case Is = 3
                                FpSpread1.ActiveSheet.Cells(IntRow - 1, 9).CellType = ObjNumEntryShosu3
                            Case Else
                                FpSpread1.ActiveSheet.Cells(IntRow - 1, 9).CellType = ObjNumEntryShosu0
                        End Select
                    End If

                    ' Column 11 takes TotalSP_PRICE1 with no decimals, and the same field is also
                    ' stored unformatted in column 28.
                    FpSpread1.ActiveSheet.Cells(IntRow - 1, 11).Value = P_NumFormatVB(ObjAdoDtr("TotalSP_PRICE1").ToString, "#,##0")    '金額
                    FpSpread1.ActiveSheet.Cells(IntRow - 1, 10).Value = ObjAdoDtr("UNIT_NM").ToString          '単位
                    FpSpread1.ActiveSheet.Cells(IntRow - 1, 12).Value = ObjAdoDtr("MIN_UNIT").ToString         '最小単位
                    FpSpread1.ActiveSheet.Cells(IntRow - 1, 13).Value = ObjAdoDtr("MAX_SHOSU").ToString        '小数点以下桁数
                    ' KazeiKbn fills both column 14, as display text through CInt and
                    ' P_TransComboConst_KazeiKbn, and column 24, as raw text.
                    FpSpread1.ActiveSheet.Cells(IntRow - 1, 14).Value = P_TransComboConst_KazeiKbn(CInt(ObjAdoDtr("KazeiKbn").ToString))       '課税区分
                    FpSpread1.ActiveSheet.Cells(IntRow - 1, 15).Value = ObjAdoDtr("YobiNum1").ToString        '比較数 1
                    FpSpread1.ActiveSheet.Cells(IntRow - 1, 16).Value = ObjAdoDtr("YobiNum2").ToString        '比較数 2
                    FpSpread1.ActiveSheet.Cells(IntRow - 1, 17).Value = ObjAdoDtr("YobiNum3").ToString        '比較数 3
                    FpSpread1.ActiveSheet.Cells(IntRow - 1, 18).Value = ObjAdoDtr("YobiText1").ToString       '比較記号 1
                    FpSpread1.ActiveSheet.Cells(IntRow - 1, 19).Value = ObjAdoDtr("YobiText2").ToString       '比較記号 2
                    FpSpread1.ActiveSheet.Cells(IntRow - 1, 20).Value = ObjAdoDtr("YobiText3").ToString       '比較記号 3
                    FpSpread1.ActiveSheet.Cells(IntRow - 1, 21).Value = ObjAdoDtr("HINMEI_KANA").ToString     '品名
                    FpSpread1.ActiveSheet.Cells(IntRow - 1, 22).Value = ObjAdoDtr("HINMEI_HIDE").ToString     '品名
                    FpSpread1.ActiveSheet.Cells(IntRow - 1, 23).Value = ObjAdoDtr("HINMEI_NOTE").ToString     '品名
                    FpSpread1.ActiveSheet.Cells(IntRow - 1, 24).Value = ObjAdoDtr("KazeiKbn").ToString        '課税区分
                    FpSpread1.ActiveSheet.Cells(IntRow - 1, 25).Value = ObjAdoDtr("TaxHoho").ToString        '税処理（端数処理）
                    FpSpread1.ActiveSheet.Cells(IntRow - 1, 26).Value = ObjAdoDtr("TaxRitsu").ToString       '税率
                    FpSpread1.ActiveSheet.Cells(IntRow - 1, ObjCnIntSpdRowHeight).Value = ObjAdoDtr("ZaikoKanriKbn").ToString '在庫管理区分
                    FpSpread1.ActiveSheet.Cells(IntRow - 1, 28).Value = ObjAdoDtr("TotalSP_PRICE1").ToString  '下代
                    FpSpread1.ActiveSheet.Cells(IntRow - 1, 29).Value = ObjAdoDtr("TotalSP_PRICE2").ToString  '上代
                    FpSpread1.ActiveSheet.Cells(IntRow - 1, 30).Value = ObjAdoDtr("TotalGENKA").ToString        '合計原価 
                    FpSpread1.ActiveSheet.Cells(IntRow - 1, 31).Value = ObjAdoDtr("SP_PRICE1").ToString         '下代単価
                    FpSpread1.ActiveSheet.Cells(IntRow - 1, 32).Value = ObjAdoDtr("SP_PRICE2").ToString         '上代単価 
                    ' The template and block numbers come from the record itself, unlike
                    ' P_FormSet, which uses frm_Main's order number and the loop index.
                    FpSpread1.ActiveSheet.Cells(IntRow - 1, 33).Value = ObjAdoDtr("TeikeiNo").ToString          '定型伝票番号
                    FpSpread1.ActiveSheet.Cells(IntRow - 1, 34).Value = ObjAdoDtr("BlcNo").ToString             'ブロック番号
                    FpSpread1.ActiveSheet.Cells(IntRow - 1, 35).Value = ObjAdoDtr("Grp3").ToString             'Grp3
                    FpSpread1.ActiveSheet.Cells(IntRow - 1, 36).Value = ObjAdoDtr("Grp4").ToString             'Grp4
                End If

            End If

        Loop

        Finally
        ' Runs whether or not reading threw: the reader is closed, the command is disposed, and
        ' the database is closed only when this call opened it.
        ObjAdoDtr.Close()
        ObjCmdDat.Dispose()

        If BlnOpenMode Then
            S_JetMdbCloseDataMdb()    '----- データベース CLOSE -----
        End If
        End Try

        ' Recalculation runs after the reader is closed and only when the loop finished without an
        ' exception.
        S_ReCalc()

        ' Reached only on success, so True means the rows were loaded and S_ReCalc ran.
        P_FormSetTeikei = True  '終了

    End Function
End Class
