' Fills the temporary report table TmpRptDtOrderLine with one row per order read from the main
' database, then appends one summary row. P_MakeTmpDtOrderLine opens the temp database if needed
' and empties the table. It runs the SELECT assembled from ObjNowSqlStringSel, ObjNowSqlStringFrm
' and ObjNowSqlStringWhr on PubCnDat. For each record it builds a 109-value INSERT, runs it on
' PubCnectTemp1, and adds the record's amounts to local totals that feed only the summary row.
' P_NumOrZero supplies numeric text, or "0", for amount columns written without quotes. The caller
' gets the number of detail rows written, which is 0 when nothing was read or the temp database or
' table could not be prepared.
Partial Public Class ComFrmDtOrderLine
    Inherits System.Windows.Forms.Form

    '*********************************************************************************
    '　機能：帳簿レイアウト TEMP WORKTABLE 作成
    '　引数：(InIntMode) 出力モード
    '　戻値：作成件数（0=データなし又はエラー）
    '　備考：
    '*********************************************************************************
    Private Function P_MakeTmpDtOrderLine(ByVal InIntMode As Integer) As Integer

        ' com1 reads the orders, com2 is recreated for every detail INSERT, and com3 runs the
        ' single summary INSERT; com2 and com3 stay Nothing when their inserts never run.
        Dim com1, com2, com3 As System.Data.OleDb.OleDbCommand
        Dim dtr1 As System.Data.OleDb.OleDbDataReader

        Dim strStartArr(2) As String
        Dim blnOpenFlg As Boolean
        Dim intCount As Integer

        Dim StrSQL1, StrVALUES As String
        Dim StrSQL2 As String
        Dim StrWHERE As String

        Dim dblNyukinGaku As Double
        Dim dblGokeiGaku As Double
        Dim dblZeinukiGaku As Double
        Dim dblKazeiTaishoGaku As Double
        Dim dblHikazeiTaishoGaku As Double
        Dim dblKazeiTaishoGakuGenka As Double
        Dim dblHikazeiTaishoGakuGenka As Double
        Dim dblTaxGaku As Double
        Dim dblArariTax As Double                                   ' 粗利額（内税）
        Dim dblArariNonTax As Double                                ' 粗利額（外税）
        Dim dblArariTotal As Double                                 ' 粗利額（合計）
        Dim dblMinyukinGaku As Double                               ' 未入金額

        Dim dblNyukinGakuTotal As Double
        Dim dblGokeiGakuTotal As Double
        Dim dblZeinukiGakuTotal As Double
        Dim dblKazeiTaishoGakuTotal As Double
        Dim dblHikazeiTaishoGakuTotal As Double
        Dim dblKazeiTaishoGakuGenkaTotal As Double
        Dim dblHikazeiTaishoGakuGenkaTotal As Double
        Dim dblTaxGakuTotal As Double
        Dim dblGokeiArariTax As Double                              ' 粗利額（内税）合計
        Dim dblGokeiArariNonTax As Double                           ' 粗利額（外税）合計
        Dim dblGokeiArariTotal As Double                            ' 粗利額合計
        Dim dblMinyukinGakuTotal As Double
        Dim dblGokeiArariRitsu As Double
        Dim dblYobiMoney2Total As Double
        Dim dblYobiMoney3Total As Double
        Dim dblYobiMoney4Total As Double
        Dim dblYobiMoney5Total As Double
        Dim dblGenkaTotal As Double                                 ' 原価合計

        Dim SeikyuKbn As String

        '' カウンタの初期化
        intCount = 0
        ' Both early returns below pass back intCount while it is still 0, so a failed setup
        ' reports no rows.
        P_MakeTmpDtOrderLine = intCount

        '' 帳票オープン条件の初期化
        blnOpenFlg = False

        ''TEMPの時オープンの場合
        If PubBlnOpenModeTemp1 = False Then
            ' The temp database is opened only when PubBlnOpenModeTemp1 shows it is not already
            ' open, and blnOpenFlg then records that this call opened it.
            If P_JetMdbOpenTempMdb1() = False Then
                Call S_MsgBox("TEMP データベース OPEN エラー" & vbCrLf _
                            & "処理を継続できません。", "S", 1)
                Return intCount
            End If
            ''オープンした事を記憶
            blnOpenFlg = True
        End If

        '' TEMPテーブル初期化
        If P_JetTempMdb1TableDelete("TmpRptDtOrderLine") = False Then
            ' Rows left from a previous run are removed first, so detail SortIDs start again at 1
            ' and only one summary row exists; if the delete fails, nothing is written.
            Call S_MsgBox("TEMP TABLE DELETE エラー" & vbCrLf _
                            & "処理を継続できません。", "S", 1)
            Return intCount
        End If

        '内訳項目
        StrVALUES = "INSERT INTO TmpRptDtOrderLine "
        ' The 109 columns here are matched to values purely by position, so every detail value
        ' string and the summary value string must supply exactly 109 values in this same order.
        StrVALUES = StrVALUES & " (SortID, OrderNo, DateEstimate, DatePrintEstimate, DateOrder, DateSeikyu, DateSaled, DatePrintNohinsho," _
                & " DatePrintSeikyusho, NyukinKbn, DateNyukinYotei, DateNyukinKanryo, ReportType, TotalNyukinGaku, TotalGokeiGaku, TotalZeinukiGaku, TotalKazeiTaishoGaku, TotalHikazeiTaishoGaku," _
                & " TotalKazeiTaishoGakuGenka, TotalHikazeiTaishoGakuGenka, TaxRitsu, TaxKbn," _
                & " TaxHasuShori, TotalTaxGaku, TotalGijutsu, TotalBuhin, TotalSonota, TotalZeiHoken, TotalNebiki," _
                & " TotalGenka, TotalGijutsuGenka, TotalBuhinGenka, TotalSonotaGenka, TotalZeiHokenGenka" _
                & ", CustomerCd, CutomerName, CustomerKana, CustomerGroupName, CustomerStaffName, CutomerCityCd, CutomerPostNo, CutomerPrefName" _
                & ", CutomerCityName, CutomerChoikiName, CutomerBanchi, CutomerBuillName, CutomerRoomNo, CutomerTelNo" _
                & ", CutomerTel_InSideNo, CutomerTel_CellNo, CutomerTel_FaxNo, CustomerCarId, Notes, NotesSecret, StaffName, StaffCd, YushoMushoKbn" _
                & ", BillKubun, BlanchNo, BillingCd, BillingName, BillingrKana, BillingGroupName, BillingStaffName, BillingCityCd, BillingPostNo, BillingPrefName" _
                & ", BillingCityName, BillingChoikiName, BillingBanchi, BillingBuillName, BillingRoomNo, BillingTelNo, BillingTel_InSideNo" _
                & ", BillingTel_CellNo, Tel_FaxNo, BillShimeDay, BillKaishuMonth, BillKaishuDay, BillYear, BillMonth, BillYyyyMm, MeisaiTankaShosu" _
                & ", HanbaiKbn, YobiNum1, YobiNum2, YobiNum3, YobiText1, YobiText2, YobiText3, KbnCustomer, DateNoki, DateYobi1, DateYobi2, DateYobi3" _
                & ", DateYobi4, DateYobi5, ArariTax, ArariNonTax, ArariTotal, SeikyuKbnNm, UriageKbnNm, OutDate, MinyukinGaku, YobiMoney1, YobiMoney2, YobiMoney3" _
                & ", YobiMoney4, YobiMoney5" _
                & ") "

        ' StrVALUES ends with "values (" and is reused unchanged as the prefix of every INSERT;
        ' each value string closes the parenthesis itself.
        StrVALUES = StrVALUES & "values ("

        '基本項目

        StrWHERE = ObjNowSqlStringSel & ObjNowSqlStringFrm & ObjNowSqlStringWhr

        ''''' ＳＱＬ作成
        Select Case InIntMode
            ' Mode 2 and every other mode append the same ORDER BY DateSaled and set the same
            ' label in PubStrCtrl003, so detail rows are numbered in sale-date order.
            Case 2
                StrWHERE = StrWHERE _
                    & "ORDER BY DateSaled;"
                PubStrCtrl003 = "売上日付"
            Case Else
                StrWHERE = StrWHERE _
                    & "ORDER BY DateSaled;"
                PubStrCtrl003 = "売上日付"
        End Select

        ''''''''''''''''''''''''''''''''''''
        ''''''' データ抽出
        ''''''' SELECT ＳＱＬ作成
        com1 = New System.Data.OleDb.OleDbCommand(StrWHERE, PubCnDat)
        ' There is no Catch: an error from the query or from any insert propagates to the caller
        ' after the Finally block has closed the reader and disposed the commands.
        Try

        '１．リードオンリーでDATAREADERを作成
        ''''''' DataReader作成
        dtr1 = com1.ExecuteReader

        ' All totals start from zero on each call and are used only for the summary row.
        intCount = 0
        '合計の初期化
        dblNyukinGakuTotal = 0
        dblGokeiGakuTotal = 0
        dblZeinukiGakuTotal = 0
        dblKazeiTaishoGakuTotal = 0
        dblHikazeiTaishoGakuTotal = 0
        dblKazeiTaishoGakuGenkaTotal = 0
        dblHikazeiTaishoGakuGenkaTotal = 0
        dblTaxGakuTotal = 0
        dblGokeiArariTax = 0
        dblGokeiArariNonTax = 0
        dblGokeiArariTotal = 0
        dblMinyukinGakuTotal = 0
        dblGokeiArariRitsu = 0
        dblYobiMoney2Total = 0
        dblYobiMoney3Total = 0
        dblYobiMoney4Total = 0
        dblYobiMoney5Total = 0
        dblGenkaTotal = 0

        ' The reader runs on PubCnDat while every insert runs on PubCnectTemp1, so writes happen
        ' on a separate connection while the reader stays open.
        Do Until dtr1.Read = False

            ' SortID numbers the detail rows 1, 2, 3 and so on in read order; the summary row
            ' later gets SortID 0.
            intCount += 1

            'SortID
            StrSQL1 = intCount & ","

            'OrderNo
            StrSQL1 = StrSQL1 & dtr1("OrderNo").ToString & ","

            '発注書のパラメータSET値取得(dtr1)
            StrSQL1 = StrSQL1 & "'" & MjComStringProc.P_GetForDbSetString(dtr1("DateEstimate").ToString & "") & "', "
            StrSQL1 = StrSQL1 & "'" & MjComStringProc.P_GetForDbSetString(dtr1("DatePrintEstimate").ToString & "") & "', "
            StrSQL1 = StrSQL1 & "'" & MjComStringProc.P_GetForDbSetString(dtr1("DateOrder").ToString & "") & "', "
            StrSQL1 = StrSQL1 & "'" & MjComStringProc.P_GetForDbSetString(dtr1("DateSeikyu").ToString & "") & "', "
            StrSQL1 = StrSQL1 & "'" & MjComStringProc.P_GetForDbSetString(dtr1("DateSaled").ToString & "") & "', "
            StrSQL1 = StrSQL1 & "'" & MjComStringProc.P_GetForDbSetString(dtr1("DatePrintNohinsho").ToString & "") & "', "
            StrSQL1 = StrSQL1 & "'" & MjComStringProc.P_GetForDbSetString(dtr1("DatePrintSeikyusho").ToString & "") & "', "
            ' NyukinKbn, ReportType, TaxKbn, TaxHasuShori and the code fields below are written
            ' without quotes, exactly as read.
            StrSQL1 = StrSQL1 & dtr1("NyukinKbn").ToString & ", "
            StrSQL1 = StrSQL1 & "'" & MjComStringProc.P_GetForDbSetString(dtr1("DateNyukinYotei").ToString & "") & "', "
            StrSQL1 = StrSQL1 & "'" & MjComStringProc.P_GetForDbSetString(dtr1("DateNyukinKanryo").ToString & "") & "', "
            StrSQL1 = StrSQL1 & dtr1("ReportType").ToString & ", "
            ' Non-numeric text, including the empty string from DBNull, counts as 0 both in the
            ' row and in the total; numeric text becomes a Double through implicit conversion.
            If IsNumeric(dtr1("TotalNyukinGaku").ToString) = True Then
                dblNyukinGaku = dtr1("TotalNyukinGaku").ToString
            Else
                dblNyukinGaku = 0
            End If
            StrSQL1 = StrSQL1 & dblNyukinGaku & ", "

            dblNyukinGakuTotal = dblNyukinGakuTotal + dblNyukinGaku

            If IsNumeric(dtr1("TotalGokeiGaku").ToString) = True Then
                dblGokeiGaku = dtr1("TotalGokeiGaku").ToString
            Else
                dblGokeiGaku = 0
            End If
            StrSQL1 = StrSQL1 & dblGokeiGaku & ", "

            dblGokeiGakuTotal = dblGokeiGakuTotal + dblGokeiGaku

            If IsNumeric(dtr1("TotalZeinukiGaku").ToString) = True Then
                dblZeinukiGaku = dtr1("TotalZeinukiGaku").ToString
            Else
                dblZeinukiGaku = 0
            End If
            StrSQL1 = StrSQL1 & dblZeinukiGaku & ", "

            dblZeinukiGakuTotal = dblZeinukiGakuTotal + dblZeinukiGaku

            If IsNumeric(dtr1("TotalKazeiTaishoGaku").ToString) = True Then
                dblKazeiTaishoGaku = dtr1("TotalKazeiTaishoGaku").ToString
            Else
                dblKazeiTaishoGaku = 0
            End If
            StrSQL1 = StrSQL1 & dblKazeiTaishoGaku & ", "

            dblKazeiTaishoGakuTotal = dblKazeiTaishoGakuTotal + dblKazeiTaishoGaku

            If IsNumeric(dtr1("TotalHikazeiTaishoGaku").ToString) = True Then
                dblHikazeiTaishoGaku = dtr1("TotalHikazeiTaishoGaku").ToString
            Else
                dblHikazeiTaishoGaku = 0
            End If
            StrSQL1 = StrSQL1 & dblHikazeiTaishoGaku & ", "

            dblHikazeiTaishoGakuTotal = dblHikazeiTaishoGakuTotal + dblHikazeiTaishoGaku

            If IsNumeric(dtr1("TotalKazeiTaishoGakuGenka").ToString) = True Then
                dblKazeiTaishoGakuGenka = dtr1("TotalKazeiTaishoGakuGenka").ToString
            Else
                dblKazeiTaishoGakuGenka = 0
            End If
            StrSQL1 = StrSQL1 & dblKazeiTaishoGakuGenka & ", "

            dblKazeiTaishoGakuGenkaTotal = dblKazeiTaishoGakuGenkaTotal + dblKazeiTaishoGakuGenka

            If IsNumeric(dtr1("TotalHikazeiTaishoGakuGenka").ToString) = True Then
                dblHikazeiTaishoGakuGenka = dtr1("TotalHikazeiTaishoGakuGenka").ToString
            Else
                dblHikazeiTaishoGakuGenka = 0
            End If
            StrSQL1 = StrSQL1 & dblHikazeiTaishoGakuGenka & ", "

            dblHikazeiTaishoGakuGenkaTotal = dblHikazeiTaishoGakuGenkaTotal + dblHikazeiTaishoGakuGenka

            ' The tax rate passes through dblTaxGaku only so it can be written. It is not summed,
            ' and the next step overwrites it with TotalTaxGaku.
            If IsNumeric(dtr1("TaxRitsu").ToString) = True Then
                dblTaxGaku = dtr1("TaxRitsu").ToString
            Else
                dblTaxGaku = 0
            End If
            StrSQL1 = StrSQL1 & dblTaxGaku & ", "

            StrSQL1 = StrSQL1 & dtr1("TaxKbn").ToString & ", "
            StrSQL1 = StrSQL1 & dtr1("TaxHasuShori").ToString & ", "

            If IsNumeric(dtr1("TotalTaxGaku").ToString) = True Then
                dblTaxGaku = dtr1("TotalTaxGaku").ToString
            Else
                dblTaxGaku = 0
            End If
            StrSQL1 = StrSQL1 & dblTaxGaku & ", "

            dblTaxGakuTotal = dblTaxGakuTotal + dblTaxGaku

            ' These breakdown amounts are written as numeric text or 0. None of them is summed
            ' except TotalGenka, so their summary columns hold 0.
            StrSQL1 = StrSQL1 & P_NumOrZero(dtr1("TotalGijutsu").ToString) & ", "
            StrSQL1 = StrSQL1 & P_NumOrZero(dtr1("TotalBuhin").ToString) & ", "
            StrSQL1 = StrSQL1 & P_NumOrZero(dtr1("TotalSonota").ToString) & ", "
            StrSQL1 = StrSQL1 & P_NumOrZero(dtr1("TotalZeiHoken").ToString) & ", "
            StrSQL1 = StrSQL1 & P_NumOrZero(dtr1("TotalNebiki").ToString) & ", "
            StrSQL1 = StrSQL1 & P_NumOrZero(dtr1("TotalGenka").ToString) & ", "

            ' Only numeric TotalGenka values go into the cost total. The value above is
            ' written to the row, or 0 when it is not numeric.
            If IsNumeric(Trim(dtr1("TotalGenka").ToString & "")) = True Then
                ' The trimmed text is added to the Double through implicit conversion, so " 1500 "
                ' adds 1500.
                dblGenkaTotal = dblGenkaTotal + Trim(dtr1("TotalGenka").ToString & "")
            End If

            StrSQL1 = StrSQL1 & P_NumOrZero(dtr1("TotalGijutsuGenka").ToString) & ", "
            StrSQL1 = StrSQL1 & P_NumOrZero(dtr1("TotalBuhinGenka").ToString) & ", "
            StrSQL1 = StrSQL1 & P_NumOrZero(dtr1("TotalSonotaGenka").ToString) & ", "
            StrSQL1 = StrSQL1 & P_NumOrZero(dtr1("TotalZeiHokenGenka").ToString) & ", "

            '顧客情報

            StrSQL1 = StrSQL1 & dtr1("CustomerCd").ToString & ", "
            StrSQL1 = StrSQL1 & "'" & MjComStringProc.P_GetForDbSetString(dtr1("CutomerName").ToString & "") & "', "
            StrSQL1 = StrSQL1 & "'', "
            StrSQL1 = StrSQL1 & "'', "
            StrSQL1 = StrSQL1 & "'', "

            ' This 0 fills CutomerCityCd. The seven '' cover post code through room number, the
            ' next four '' cover the telephone fields, and the final 0 fills CustomerCarId.
            StrSQL1 = StrSQL1 & "0, "
            StrSQL1 = StrSQL1 & "'', "
            StrSQL1 = StrSQL1 & "'', "
            StrSQL1 = StrSQL1 & "'', "
            StrSQL1 = StrSQL1 & "'', "
            StrSQL1 = StrSQL1 & "'', "
            StrSQL1 = StrSQL1 & "'', "
            StrSQL1 = StrSQL1 & "'', "

            StrSQL1 = StrSQL1 & "'', "
            StrSQL1 = StrSQL1 & "'', "
            StrSQL1 = StrSQL1 & "'', "
            StrSQL1 = StrSQL1 & "'', "
            StrSQL1 = StrSQL1 & "0, "

            Dim strTantoStaffName As String = ""
            ' When PubIntProductOfKind is 2, YobiText1 is used as the staff name. If it is empty,
            ' or in any other product kind, the name is looked up by the trimmed OrderNo through
            ' P_GetTransDtOrderMemberTopOneString.
            If PubIntProductOfKind = 2 Then
                strTantoStaffName = dtr1("YobiText1").ToString
            End If
            If strTantoStaffName = "" Then
                '' 担当者名取得
                strTantoStaffName = P_GetTransDtOrderMemberTopOneString(Trim(dtr1("OrderNo").ToString & ""))
            End If
            ' By position this name fills the Notes column, the next two '' fill NotesSecret and
            ' StaffName, 0 fills StaffCd, and '' fills YushoMushoKbn.
            StrSQL1 = StrSQL1 & "'" & MjComStringProc.P_GetForDbSetString(strTantoStaffName) & "', "

            StrSQL1 = StrSQL1 & "'', "
            StrSQL1 = StrSQL1 & "'', "
            StrSQL1 = StrSQL1 & "0, "
            StrSQL1 = StrSQL1 & "'', "

            ' BillKubun is written as quoted text here, while the summary row puts 0 in the same
            ' column; BlanchNo gets 0.
            StrSQL1 = StrSQL1 & "'" & MjComStringProc.P_GetForDbSetString(dtr1("BillKubun").ToString & "") & "', "
            StrSQL1 = StrSQL1 & "0, "

            ' BillingCd is followed by four '' for name through staff name and 0 for city code.
            ' Then come eleven '' for address and telephone fields, five 0 for the closing-day and
            ' collection columns, '' for BillYyyyMm and 0 for MeisaiTankaShosu.
            StrSQL1 = StrSQL1 & dtr1("BillingCd").ToString & ", "
            StrSQL1 = StrSQL1 & "'', "
            StrSQL1 = StrSQL1 & "'', "
            StrSQL1 = StrSQL1 & "'', "
            StrSQL1 = StrSQL1 & "'', "
            StrSQL1 = StrSQL1 & "0, "
            StrSQL1 = StrSQL1 & "'', "
            StrSQL1 = StrSQL1 & "'', "
            StrSQL1 = StrSQL1 & "'', "
            StrSQL1 = StrSQL1 & "'', "
            StrSQL1 = StrSQL1 & "'', "
            StrSQL1 = StrSQL1 & "'', "
            StrSQL1 = StrSQL1 & "'', "
            StrSQL1 = StrSQL1 & "'', "
            StrSQL1 = StrSQL1 & "'', "
            StrSQL1 = StrSQL1 & "'', "
            StrSQL1 = StrSQL1 & "'', "
            StrSQL1 = StrSQL1 & "0, "
            StrSQL1 = StrSQL1 & "0, "
            StrSQL1 = StrSQL1 & "0, "
            StrSQL1 = StrSQL1 & "0, "
            StrSQL1 = StrSQL1 & "0, "
            StrSQL1 = StrSQL1 & "'', "
            StrSQL1 = StrSQL1 & "0, "

            StrSQL1 = StrSQL1 & dtr1("HanbaiKbn").ToString & ", "
            ' By position BillKubun2 is stored in YobiNum1 and YobiNum2 gets 0, while YobiNum3 is
            ' copied through; later steps read BillKubun2 and YobiNum3 again.
            StrSQL1 = StrSQL1 & dtr1("BillKubun2").ToString & ", "
            StrSQL1 = StrSQL1 & "0, "
            StrSQL1 = StrSQL1 & dtr1("YobiNum3").ToString & ", "

            ' These ten '' fill YobiText1 through YobiText3, KbnCustomer, DateNoki and DateYobi1
            ' through DateYobi5.
            StrSQL1 = StrSQL1 & "'', "
            StrSQL1 = StrSQL1 & "'', "
            StrSQL1 = StrSQL1 & "'', "
            StrSQL1 = StrSQL1 & "'', "
            StrSQL1 = StrSQL1 & "'', "
            StrSQL1 = StrSQL1 & "'', "
            StrSQL1 = StrSQL1 & "'', "
            StrSQL1 = StrSQL1 & "'', "
            StrSQL1 = StrSQL1 & "'', "
            StrSQL1 = StrSQL1 & "'', "

            '粗利額（内税 ： 消費税を含めた額 ）
            If IsNumeric(Trim(dtr1("TotalKazeiTaishoGaku").ToString & "")) And IsNumeric(Trim(dtr1("TotalKazeiTaishoGakuGenka").ToString & "")) Then
                dblArariTax = CStr((Trim(dtr1("TotalKazeiTaishoGaku").ToString & "") - Trim(dtr1("TotalKazeiTaishoGakuGenka").ToString & "")) & ", ")
            Else
                dblArariTax = 0
            End If
            StrSQL1 = StrSQL1 & dblArariTax & ", "
            ' Each taxable gross profit is also added to dblGokeiArariTax, which becomes the
            ' ArariTax value of the summary row.
            dblGokeiArariTax = dblGokeiArariTax + dblArariTax

            '粗利額（外税）
            If IsNumeric(dtr1("TotalHikazeiTaishoGaku").ToString) And IsNumeric(dtr1("TotalHikazeiTaishoGakuGenka").ToString) Then
                ' Non-taxable gross profit is the non-taxable amount minus its cost; with Option
                ' Strict off both texts are converted to numbers, so 2000 and 500 give 1500. It is
                ' 0 when either value is not numeric.
                dblArariNonTax = dtr1("TotalHikazeiTaishoGaku").ToString - dtr1("TotalHikazeiTaishoGakuGenka").ToString
            Else
                dblArariNonTax = 0
            End If
            StrSQL1 = StrSQL1 & dblArariNonTax & ", "
            dblGokeiArariNonTax = dblGokeiArariNonTax + dblArariNonTax

            '粗利額（合計）
            If IsNumeric(Trim(dtr1("TotalKazeiTaishoGaku").ToString & "")) And IsNumeric(Trim(dtr1("TotalKazeiTaishoGakuGenka").ToString & "")) Then
                dblArariTotal = CStr((Trim(dtr1("TotalKazeiTaishoGaku").ToString & "") - Trim(dtr1("TotalKazeiTaishoGakuGenka").ToString & "")) & ", ")
            Else
                dblArariTotal = 0
            End If
            ' The total gross profit starts from the taxable difference and adds the non-taxable
            ' difference only when both non-taxable inputs are numeric, so a missing pair counts
            ' as 0.
            If IsNumeric(dtr1("TotalHikazeiTaishoGaku").ToString) And IsNumeric(dtr1("TotalHikazeiTaishoGakuGenka").ToString) Then
                dblArariTotal = dblArariTotal + dtr1("TotalHikazeiTaishoGaku").ToString - dtr1("TotalHikazeiTaishoGakuGenka").ToString
            End If
            StrSQL1 = StrSQL1 & dblArariTotal & ", "
            dblGokeiArariTotal = dblGokeiArariTotal + dblArariTotal

            '請求区分名称
            Select Case Trim(dtr1("BillKubun").ToString & "")
                ' The billing-type label is '発' for BillKubun 0 or 1 and '月' for 2. BillKubun 3
                ' takes the label from BillKubun2 using the same mapping; any other code gives ''.
                Case "0", "1"
                    StrSQL1 = StrSQL1 & "'発', "
                Case "2"
                    StrSQL1 = StrSQL1 & "'月', "
                Case "3"
                    SeikyuKbn = Trim(dtr1("BillKubun2").ToString & "")
                    Select Case SeikyuKbn
                        Case "0", "1"
                            StrSQL1 = StrSQL1 & "'発', "
                        Case "2"
                            StrSQL1 = StrSQL1 & "'月', "
                        Case "3"
                            StrSQL1 = StrSQL1 & "'', "
                        Case Else
                            StrSQL1 = StrSQL1 & "'', "
                    End Select
                Case Else
                    StrSQL1 = StrSQL1 & "'', "
            End Select

            '売上区分名称
            If Trim(dtr1("YobiNum3").ToString & "") = "1" Then
                ' A YobiNum3 of "1" puts '×' in UriageKbnNm. The same flag blanks the row's unpaid
                ' amount below and keeps it out of the unpaid total.
                StrSQL1 = StrSQL1 & "'×', "
            Else
                StrSQL1 = StrSQL1 & "'', "
            End If

            '納品書とその他帳票処理
            Select Case InIntMode
                Case 2
                    If IsDate(Trim(dtr1("DateSaled").ToString)) = True Then
                        StrSQL1 = StrSQL1 & "'" & MjComStringProc.P_GetForDbSetString(dtr1("DateSaled").ToString & "") & "', "
                    Else
                        StrSQL1 = StrSQL1 & "'---', "
                    End If
                Case Else
                    If IsDate(Trim(dtr1("DateSaled").ToString)) = True Then
                        StrSQL1 = StrSQL1 & "'" & MjComStringProc.P_GetForDbSetString(dtr1("DateSaled").ToString & "") & "', "
                    Else
                        StrSQL1 = StrSQL1 & "'---', "
                    End If
            End Select

            '----- 実入金額及び請求額が数値の場合 ----------
            If IsNumeric(dtr1("TotalNyukinGaku").ToString) = True And _
               IsNumeric(dtr1("TotalGokeiGaku").ToString) = True Then
                ' The unpaid amount is the billed total minus the received amount, so 10800 and
                ' 8000 give 2800. It is 0 when either value is not numeric.
                dblMinyukinGaku = dtr1("TotalGokeiGaku").ToString - dtr1("TotalNyukinGaku").ToString
            Else
                dblMinyukinGaku = 0
            End If

            '----- 未入金額
            If Trim(dtr1("YobiNum3").ToString & "") = "1" Then
                StrSQL1 = StrSQL1 & "'', "

            Else

                '----- 請求区分
                SeikyuKbn = Trim(dtr1("BillKubun").ToString & "")
                ' Monthly-closing rows (BillKubun 2, or BillKubun 3 with BillKubun2 2) and unknown
                ' codes write ''. BillKubun 0 or 1, and BillKubun 3 with any other BillKubun2,
                ' write the amount formatted with "#,###" and add it to the unpaid total.
                Select Case SeikyuKbn
                    '----- 月締
                    Case "2"
                        StrSQL1 = StrSQL1 & "'', "

                        '----- 納品　又は　発集
                    Case "0", "1"
                        StrSQL1 = StrSQL1 & "'" & MjComStringProc.P_NumFormatVB(dblMinyukinGaku.ToString, "#,###") & "', "
                        dblMinyukinGakuTotal = dblMinyukinGakuTotal + dblMinyukinGaku

                    Case "3"
                        SeikyuKbn = Trim(dtr1("BillKubun2").ToString & "")
                        Select Case SeikyuKbn
                            Case "2"
                                StrSQL1 = StrSQL1 & "'', "
                            Case Else
                                StrSQL1 = StrSQL1 & "'" & MjComStringProc.P_NumFormatVB(dblMinyukinGaku.ToString, "#,###") & "', "
                                dblMinyukinGakuTotal = dblMinyukinGakuTotal + dblMinyukinGaku
                        End Select
                    Case Else
                        StrSQL1 = StrSQL1 & "'', "
                End Select
            End If

            '請求額－原価
            If IsNumeric(Trim(dtr1("TotalKazeiTaishoGakuGenka").ToString & "")) Then
                ' dblKazeiTaishoGakuGenka is reused as a work variable here. Its row value has
                ' already been added to its own total, so this does not change the summary cost
                ' columns.
                dblKazeiTaishoGakuGenka = Trim(dtr1("TotalKazeiTaishoGakuGenka").ToString & "")
            Else
                dblKazeiTaishoGakuGenka = 0
            End If
            If IsNumeric(dtr1("TotalHikazeiTaishoGakuGenka").ToString) Then
                dblKazeiTaishoGakuGenka = dblKazeiTaishoGakuGenka + dtr1("TotalHikazeiTaishoGakuGenka").ToString
            End If

            If IsNumeric(dtr1("TotalGokeiGaku").ToString) Then
                ' YobiMoney1 is the billed total minus both costs, so 11000 - (6000 + 1000) =
                ' 4000. When the billed total is not numeric, the result is the cost with its sign
                ' reversed.
                dblKazeiTaishoGakuGenka = dtr1("TotalGokeiGaku").ToString - dblKazeiTaishoGakuGenka
            Else
                dblKazeiTaishoGakuGenka = 0 - dblKazeiTaishoGakuGenka
            End If
            StrSQL1 = StrSQL1 & dblKazeiTaishoGakuGenka & ", "
            ' dblGokeiArariRitsu sums these YobiMoney1 values and is written as the summary row's
            ' YobiMoney1.
            dblGokeiArariRitsu = dblGokeiArariRitsu + dblKazeiTaishoGakuGenka

            'YobiMoney2～5
            StrSQL1 = StrSQL1 & "0, "
            StrSQL1 = StrSQL1 & "0, "
            StrSQL1 = StrSQL1 & "0, "
            StrSQL1 = StrSQL1 & "0) "

            ' One INSERT runs per record and its command is disposed at once; Finally disposes
            ' com2 again only for the last command created.
            com2 = New System.Data.OleDb.OleDbCommand(StrVALUES & StrSQL1, PubCnectTemp1)
            com2.ExecuteNonQuery()
            com2.Dispose()

        Loop

        ' The summary row is added only when at least one detail row was read, so an empty result
        ' leaves the table empty and returns 0.
        If intCount > 0 Then
            '集計行の追加
            StrSQL2 = "0, 0, '', '', '', '', '', '', '', 0, "
            StrSQL2 = StrSQL2 & "'', '', 0,"
            StrSQL2 = StrSQL2 & dblNyukinGakuTotal & ", "
            StrSQL2 = StrSQL2 & dblGokeiGakuTotal & ", "
            StrSQL2 = StrSQL2 & dblZeinukiGakuTotal & ", "
            StrSQL2 = StrSQL2 & dblKazeiTaishoGakuTotal & ", "
            StrSQL2 = StrSQL2 & dblHikazeiTaishoGakuTotal & ", "
            StrSQL2 = StrSQL2 & dblKazeiTaishoGakuGenkaTotal & ", "
            StrSQL2 = StrSQL2 & dblHikazeiTaishoGakuGenkaTotal & ", "
            ' TaxRitsu, TaxKbn and TaxHasuShori are 0 in the summary because a rate or a code has
            ' no meaningful sum.
            StrSQL2 = StrSQL2 & "0, 0, 0, "
            StrSQL2 = StrSQL2 & dblTaxGakuTotal & ", "
            StrSQL2 = StrSQL2 & "0, 0, 0, 0, "
            StrSQL2 = StrSQL2 & "0, "
            ' Of the six breakdown columns, only TotalGenka receives a total, built from the
            ' numeric TotalGenka values.
            StrSQL2 = StrSQL2 & dblGenkaTotal & ", "
            StrSQL2 = StrSQL2 & "0, 0, 0, 0, 0, "
            StrSQL2 = StrSQL2 & "'', '', '', '', 0, '', '', '', '', '', '', '', "
            StrSQL2 = StrSQL2 & "'', '', '', '', "
            StrSQL2 = StrSQL2 & "0, '',  '',  '', 0, '',0, "
            StrSQL2 = StrSQL2 & "0, 0, '', '', '', '', 0, "
            StrSQL2 = StrSQL2 & "'', '', '', '', '', '', '', '', '', '', '', 0, 0, 0, 0, 0, '', 0, "
            StrSQL2 = StrSQL2 & "0, 0, 0, 0, "
            StrSQL2 = StrSQL2 & "'', '', '', '', '', '', '', '', '', '', "

            '粗利額（内税・外税・合計）
            StrSQL2 = StrSQL2 & dblGokeiArariTax & ", "
            StrSQL2 = StrSQL2 & dblGokeiArariNonTax & ", "
            StrSQL2 = StrSQL2 & dblGokeiArariTotal & ", "

            '請求区分名称・売上区分名称
            StrSQL2 = StrSQL2 & "'', '', "

            '売上日付欄
            StrSQL2 = StrSQL2 & "'合　計', "

            '未入金額
            StrSQL2 = StrSQL2 & "'" & MjComStringProc.P_NumFormatVB(dblMinyukinGakuTotal.ToString, "#,###") & "', "

            'YobiMoney1～5
            StrSQL2 = StrSQL2 & dblGokeiArariRitsu & ", "
            StrSQL2 = StrSQL2 & dblYobiMoney2Total & ", "
            StrSQL2 = StrSQL2 & dblYobiMoney3Total & ", "
            StrSQL2 = StrSQL2 & dblYobiMoney4Total & ", "
            StrSQL2 = StrSQL2 & dblYobiMoney5Total & ") "
            ' The summary INSERT reuses the same column prefix as the detail rows and runs on
            ' PubCnectTemp1.
            com3 = New System.Data.OleDb.OleDbCommand(StrVALUES & StrSQL2, PubCnectTemp1)
            com3.ExecuteNonQuery()
            com3.Dispose()
        End If

        ''' パラメタ返却
        P_MakeTmpDtOrderLine = intCount

        Finally
        ' The reader is closed after all inserts, or when an insert fails.
        If dtr1 IsNot Nothing Then dtr1.Close()
        ' com2 and com3 are checked for Nothing because no INSERT, or no summary, may have run
        ' before the loop ended or an error occurred.
        If com2 IsNot Nothing Then com2.Dispose()
        If com3 IsNot Nothing Then com3.Dispose()

        ''' 開放
        com1.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Returns the trimmed text when it is numeric and "0" otherwise, so the result can be placed
    ''' unquoted in the INSERT; " 1200 " gives "1200", and "" or "abc" gives "0".
    ''' </summary>
    Private Function P_NumOrZero(ByVal InStrValue As String) As String
        If IsNumeric(Trim(InStrValue & "")) = True Then
            Return Trim(InStrValue & "")
        End If
        Return "0"
    End Function

End Class
