' Builds the rows of the temporary report table TmpRptDtOrderLine from order data, grouped by
' customer, with Option Strict Off relied on where trimmed strings are added or subtracted as
' numbers. The function opens the temp database if it is not open yet, empties the table, then
' reads the order rows on the main connection in customer order. Each row is inserted on the temp
' connection as a detail row while its amounts are added into both per-customer sums and grand
' sums. When the customer code or name changes, a customer subtotal row is inserted and the
' customer sums restart; after the loop the last customer's subtotal and one grand total row
' follow. The result is a row count built during the loop, or 0 when the temp database cannot be
' prepared or nothing is read.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Public Class ComFrmDtOrderLine
    Inherits System.Windows.Forms.Form

    '----------------------------------------------------------------------------'
    '   名称　　：帳票印刷用一時テーブル作成                                     ；
    '   機能　　：受注明細を顧客順に抽出し、顧客計・合計行と共に書き込む         ；
    '----------------------------------------------------------------------------'
    Private Function P_MakeTmpDtOrderLineC(ByVal InIntMode As Integer) As Integer

        ' Function result: stays 0 on every early exit and is set from RecordCount only once the
        ' loop and the closing rows have been written.
        Dim RtnCnt As Integer

        ' Running SortID for detail rows. It rises by one per row read and by one more at each
        ' customer change, so with customer A (3 rows) and B (2 rows) the detail rows get 1, 2, 3,
        ' 5, 6 and the function returns 6.
        Dim RecordCount As Integer

        ' Full SELECT text: the form's prepared SELECT, FROM and WHERE parts joined, plus the
        ' ORDER BY added below.
        Dim StrWork1 As String
        ' Fixed INSERT prefix with the column list; every values list built in StrWork4 is
        ' appended to it, so each must supply the columns in exactly this order and count.
        Dim StrWork3 As String
        ' Values list of the row being inserted; rebuilt from the start for every detail, subtotal
        ' and total row.
        Dim StrWork4 As String


        ' Sums ending in 1 collect every detail row and are written only to the grand total row
        ' (SortID 0).
        Dim DblSumNyukinGaku1 As Double              '入金額合計	
        ' Current customer's sum of TotalNyukinGaku, written to its subtotal row and cleared at
        ' each customer change.
        Dim DblSumNyukinGaku2 As Double              '入金額合計（顧客）
        Dim DblSumGokeiGaku1 As Double               '合計額合計	
        Dim DblSumZeinukiGaku1 As Double             '税抜額合計	
        Dim DblSumKazeiTaishoGaku1 As Double         '課税対象額合計	
        Dim DblSumHikazeiTaishoGaku1 As Double       '非課税対象額合計	
        Dim DblSumKazeiTaishoGakuGenka1 As Double    '課税対象額原価合計	
        Dim DblSumHikazeiTaishoGakuGenka1 As Double  '非課税対象額原価合計	
        Dim DblSumTaxGaku1 As Double                 '消費税額合計	
        Dim DblSumGenka1 As Double                   '原価合計	
        Dim DblSumMinyukinGaku1 As Double            '未入金額合計	
        ' Grand gross profit sums: taxable, non-taxable, and both together; written to ArariTax,
        ' ArariNonTax and ArariTotal of the total row.
        Dim DblSumGrossRieki1 As Double              '粗利額（課税）
        Dim DblSumGrossRieki2 As Double              '粗利額（非課税）
        Dim DblSumGrossRieki3 As Double              '粗利額（合計）
        ' These three hold the current customer's gross profit sums, parallel to DblSumGrossRieki1
        ' to 3, and fill the Arari columns of the subtotal row.
        Dim DblHokenkinRate1 As Double               '粗利額（課税・顧客計）
        Dim DblHokenkinRate2 As Double               '粗利額（非課税・顧客計）
        Dim DblHokenkinRate3 As Double               '粗利額（合計・顧客計）
        ' Written to YobiMoney2, YobiMoney3 and YobiMoney4 of the grand total row.
        Dim CntAnken1 As Double                      '件数	
        Dim CntAnken2 As Double                      '件数	
        Dim CntAnken3 As Double                      '件数	


        ' Current customer's sums of the same amounts as the grand sums; written into the matching
        ' Total columns of its subtotal row, then reset to 0.
        Dim DblWorkCustomerGokeiGaku As Double
        Dim DblWorkCustomerZeinukiGaku As Double
        Dim DblWorkCustomerKazeiTaishoGaku As Double
        Dim DblWorkCustomerHikazeiTaishoGaku As Double
        Dim DblWorkCustomerKazeiTaishoGakuGenka As Double
        Dim DblWorkCustomerHikazeiTaishoGakuGenka As Double
        Dim DblWorkCustomerTaxGaku As Double
        Dim DblWorkCustomerGenka As Double
        ' Ordinal of the current customer, starting at 1; written to YobiMoney5 of each detail row
        ' and of that customer's subtotal, so a customer's rows and its subtotal share one value.
        Dim CntCustomer As Double

        ' Current customer's sum of the per-row MinyukinGaku values (TotalGokeiGaku minus
        ' TotalNyukinGaku, only for rows that display it); formatted into the subtotal's
        ' MinyukinGaku column.
        Dim DblWorkDtOrderCustomerGokeiGaku As Double
        ' Current customer's sum of the per-row YobiMoney1 values; written to YobiMoney1 of the
        ' subtotal row.
        Dim DblWorkDtOrderCustomerNyukinGaku As Double

        ' Key of the customer being accumulated. The subtotal row takes code, name and kana from
        ' these and not from the reader, because when the change is detected the reader already
        ' sits on the next customer's row.
        Dim WkCustomerCd As String
        Dim WkCustomerName As String
        Dim WkCustomerKana As String


        ' Reader over the main connection; it stays open through the whole loop while the inserts
        ' run on the separate temp connection.
        Dim Dr As OleDbDataReader
        ' Scratch value for each numeric column: the parsed amount, or 0 when the text is not
        ' numeric, so a bad value is written and summed as 0 instead of stopping the row.
        Dim DblWork As Double
        ' Grand sum of the per-row MinyukinGaku values; formatted with "#,###" into the total row.
        Dim DblSeikyuAmari2 As Double
        ' Element 1 carries the Notes text of the current row.
        Dim ArItemValue(2) As String

        ' Rows counted for the current customer, including the row that triggers a change; that is
        ' why the subtotal written at a change uses CntPrcD1 - 1 and the counter restarts at 1 for
        ' the new customer's first row.
        Dim CntPrcD1 As Double
        ' Number of detail rows read, without the extra change steps of RecordCount; written to
        ' OrderNo of the grand total row (5 for the A and B example).
        Dim CntPrcCustomer As Double

        ' True when this call opened the temp database itself.
        Dim BlnTmp1Sts As Boolean

        ' Runs the SELECT on the main connection; disposed in Finally.
        Dim ObjOleCmd As OleDbCommand
        ' Insert command created and disposed for each detail row.
        Dim ObjOleCmd1 As OleDbCommand
        ' Insert command for a subtotal written when the customer changes.
        Dim ObjOleCmd2 As OleDbCommand
        ' Insert command for the grand total row.
        Dim ObjOleCmd3 As OleDbCommand
        ' Insert command for the last customer's subtotal after the loop.
        Dim ObjOleCmd4 As OleDbCommand

        '初期化
        RtnCnt = 0
        BlnTmp1Sts = False

        '基本テーブルOPEN
        If ComMjOLE.PubBlnOpenModeTemp1 = False Then
            ' The temp database is opened only when the shared flag says it is not open; on
            ' failure a message is shown and the function returns 0 without touching any table.
            If ComMjOLE.P_JetMdbOpenTempMdb1 = False Then
                ComMjMsgBox.S_MsgBox("TEMP データベース OPEN エラー" & vbCrLf & "処理を継続できません。", _
                       "S", 1)
                GoTo ExitSub
            End If
            BlnTmp1Sts = True
        End If

        '帳票表示用一時テーブル全データ削除処理
        If ComMjOLE.P_JetTempMdb1TableDelete("TmpRptDtOrderLine") = False Then
            ' Removes all earlier rows so the report sees only this run's rows; on failure nothing
            ' is inserted and 0 is returned.
            ComMjMsgBox.S_MsgBox("TEMP TABLE DELETE エラー" & vbCrLf & "処理を継続できません。", _
                                "S", 1)
            GoTo ExitSub
        End If

        StrWork3 = "INSERT INTO TmpRptDtOrderLine "
        ' The column names must stay in step with every values builder below: the detail row, the
        ' customer subtotal (built twice, at a change and after the loop) and the grand total.
        StrWork3 = StrWork3 & " (SortID, OrderNo, DateEstimate, DatePrintEstimate, DateOrder, DateSeikyu, DateSaled, DatePrintNohinsho, DatePrintSeikyusho, NyukinKbn, DateNyukinYotei, DateNyukinKanryo, ReportType, TotalNyukinGaku, TotalGokeiGaku, TotalZeinukiGaku, TotalKazeiTaishoGaku, TotalHikazeiTaishoGaku, TotalKazeiTaishoGakuGenka, TotalHikazeiTaishoGakuGenka, TaxRitsu, TaxKbn, TaxHasuShori, TotalTaxGaku, TotalGijutsu, TotalBuhin, TotalSonota, TotalZeiHoken, TotalNebiki, TotalGenka, TotalGijutsuGenka, TotalBuhinGenka, TotalSonotaGenka, TotalZeiHokenGenka, CustomerCd, CutomerName, CustomerKana, CustomerGroupName, CustomerStaffName, CutomerCityCd, CutomerPostNo, CutomerPrefName, CutomerCityName, CutomerChoikiName, CutomerBanchi, CutomerBuillName, CutomerRoomNo, CutomerTelNo, CutomerTel_InSideNo, CutomerTel_CellNo, CutomerTel_FaxNo, CustomerCarId, Notes, NotesSecret, StaffName, StaffCd, YushoMushoKbn, BillKubun, BlanchNo, BillingCd, BillingName, BillingrKana, BillingGroupName, BillingStaffName, BillingCityCd, BillingPostNo, BillingPrefName, BillingCityName, BillingChoikiName, BillingBanchi, BillingBuillName, BillingRoomNo, BillingTelNo, BillingTel_InSideNo, BillingTel_CellNo, Tel_FaxNo, BillShimeDay, BillKaishuMonth, BillKaishuDay, BillYear, BillMonth, BillYyyyMm, MeisaiTankaShosu, HanbaiKbn, YobiNum1, YobiNum2, YobiNum3, YobiText1, YobiText2, YobiText3, KbnCustomer, DateNoki, DateYobi1, DateYobi2, DateYobi3, DateYobi4, DateYobi5, ArariTax, ArariNonTax, ArariTotal, SeikyuKbnNm, UriageKbnNm, OutDate, MinyukinGaku, YobiMoney1, YobiMoney2, YobiMoney3, YobiMoney4, YobiMoney5) "
        ' Each values list ends with ") " to close this parenthesis.
        StrWork3 = StrWork3 & "values ("

        '対象データ抽出SQL作成
        StrWork1 = ObjNowSqlStringSel & ObjNowSqlStringFrm & ObjNowSqlStringWhr
        ' Both branches append the same ordering: customer kana, name, code, then DateSaled.
        ' Keeping each customer's rows together is what the change test in the loop depends on;
        ' within one customer the rows come in DateSaled order.
        Select Case (InIntMode)
            Case 4
                ' ObjStrTargetDataMain qualifies the customer columns with the source name used in
                ' the FROM part.
                StrWork1 = StrWork1 & "ORDER BY " & ObjStrTargetDataMain & ".CustomerKana, " & ObjStrTargetDataMain & ".CutomerName, " & ObjStrTargetDataMain & ".CustomerCd,  DateSaled;"
            Case Else
                StrWork1 = StrWork1 & "ORDER BY " & ObjStrTargetDataMain & ".CustomerKana, " & ObjStrTargetDataMain & ".CutomerName, " & ObjStrTargetDataMain & ".CustomerCd,  DateSaled;"
        End Select
        ' The query reads through ComMjOLE.PubCnDat while all inserts go through
        ' ComMjOLE.PubCnectTemp1.
        ObjOleCmd = New OleDbCommand(StrWork1, ComMjOLE.PubCnDat)

        '抽出開始
        Dr = ObjOleCmd.ExecuteReader
        ' From here on the reader exists, so Finally can close it; there is no Catch, so an insert
        ' error reaches the caller after cleanup.
        Try

        '集計ワーク初期化
        RecordCount = 0

        ' Every accumulator starts at 0 on each call, so totals never carry over from an earlier
        ' run.
        DblSumNyukinGaku1 = 0
        DblSumGokeiGaku1 = 0
        DblSumZeinukiGaku1 = 0
        DblSumKazeiTaishoGaku1 = 0
        DblSumHikazeiTaishoGaku1 = 0
        DblSumKazeiTaishoGakuGenka1 = 0
        DblSumHikazeiTaishoGakuGenka1 = 0
        DblSumTaxGaku1 = 0
        DblSumGrossRieki1 = 0
        DblSumGrossRieki2 = 0
        DblSumGrossRieki3 = 0
        DblSeikyuAmari2 = 0
        DblSumMinyukinGaku1 = 0
        CntAnken1 = 0
        CntAnken2 = 0
        CntAnken3 = 0
        CntCustomer = 0
        DblSumGenka1 = 0
        CntPrcCustomer = 0
        '
        DblSumNyukinGaku2 = 0
        ' Per-customer sums also start at 0; they are cleared again at every customer change.
        DblWorkCustomerGokeiGaku = 0
        DblWorkCustomerZeinukiGaku = 0
        DblWorkCustomerKazeiTaishoGaku = 0
        DblWorkCustomerHikazeiTaishoGaku = 0
        DblWorkCustomerKazeiTaishoGakuGenka = 0
        DblWorkCustomerHikazeiTaishoGakuGenka = 0
        DblWorkCustomerTaxGaku = 0
        DblHokenkinRate1 = 0
        DblHokenkinRate2 = 0
        DblHokenkinRate3 = 0
        DblWorkDtOrderCustomerGokeiGaku = 0
        DblWorkDtOrderCustomerNyukinGaku = 0
        DblWorkCustomerGenka = 0
        CntPrcD1 = 0

        ' Empty until the first row sets the first customer.
        WkCustomerCd = ""
        WkCustomerName = ""
        WkCustomerKana = ""

        ' One pass over the ordered rows; with no rows the body never runs, RecordCount stays 0
        ' and no subtotal or total row is written.
        Do Until Dr.Read = False

            ' These three counters rise for every row before the change test, so inside a change
            ' CntPrcD1 already includes the new customer's first row.
            RecordCount = RecordCount + 1
            CntPrcCustomer = CntPrcCustomer + 1
            CntPrcD1 = CntPrcD1 + 1

            ' The first row only sets the current customer; there is nothing to subtotal yet.
            If RecordCount = 1 Then
                ' Values are trimmed so keys compare without surrounding spaces.
                WkCustomerCd = Trim(Dr.Item("CustomerCd").ToString & "")
                WkCustomerName = Trim(Dr.Item("CutomerName").ToString & "")
                WkCustomerKana = Trim(Dr.Item("CustomerKana").ToString & "")
                ' The first customer gets ordinal 1.
                CntCustomer = CntCustomer + 1
            Else
                ' A change of code or of name closes the previous customer; kana is not compared.
                ' For rows A, A, B the A subtotal is inserted at the B row, before B's detail row.
                If WkCustomerCd <> Trim(Dr.Item("CustomerCd").ToString & "") Or _
                    WkCustomerName <> Trim(Dr.Item("CutomerName").ToString & "") Then

                    '顧客計書き込み
                    StrWork4 = "-1,"
                    'OrderNo
                    StrWork4 = StrWork4 & CntPrcD1 - 1 & ", "
                    'DateEstimate, DatePrintEstimate, DateOrder, DateSeikyu, DateSaled, DatePrintNohinsho, DatePrintSeikyusho
                    StrWork4 = StrWork4 & "'', "
                    ' Subtotal rows carry SortID -1, OrderNo set to CntPrcD1 - 1 (the previous
                    ' customer's row count, 3 when A had three rows) and empty date columns.
                    StrWork4 = StrWork4 & "'', "
                    StrWork4 = StrWork4 & "'', "
                    StrWork4 = StrWork4 & "'', "
                    StrWork4 = StrWork4 & "'', "
                    StrWork4 = StrWork4 & "'', "
                    StrWork4 = StrWork4 & "'', "
                    'NyukinKbn, DateNyukinYotei, DateNyukinKanryo, ReportType, TotalNyukinGaku
                    StrWork4 = StrWork4 & "0, "
                    StrWork4 = StrWork4 & "'', "
                    StrWork4 = StrWork4 & "'', "
                    StrWork4 = StrWork4 & "0, "
                    ' Amount columns take the previous customer's sums, while the tax rate, tax
                    ' class and rounding columns are written as 0.
                    StrWork4 = StrWork4 & DblSumNyukinGaku2 & ", "
                    'TotalGokeiGaku, TotalZeinukiGaku, TotalKazeiTaishoGaku, TotalHikazeiTaishoGaku, TotalKazeiTaishoGakuGenka, TotalHikazeiTaishoGakuGenka
                    StrWork4 = StrWork4 & DblWorkCustomerGokeiGaku & ", "
                    StrWork4 = StrWork4 & DblWorkCustomerZeinukiGaku & ", "
                    StrWork4 = StrWork4 & DblWorkCustomerKazeiTaishoGaku & ", "
                    StrWork4 = StrWork4 & DblWorkCustomerHikazeiTaishoGaku & ", "
                    StrWork4 = StrWork4 & DblWorkCustomerKazeiTaishoGakuGenka & ", "
                    StrWork4 = StrWork4 & DblWorkCustomerHikazeiTaishoGakuGenka & ", "
                    'TaxRitsu, TaxKbn, TaxHasuShori, TotalTaxGaku
                    StrWork4 = StrWork4 & "0, "
                    StrWork4 = StrWork4 & "0, "
                    StrWork4 = StrWork4 & "0, "
                    StrWork4 = StrWork4 & DblWorkCustomerTaxGaku & ", "
                    'TotalGijutsu, TotalBuhin, TotalSonota, TotalZeiHoken, TotalNebiki
                    StrWork4 = StrWork4 & "0, "
                    StrWork4 = StrWork4 & "0, "
                    StrWork4 = StrWork4 & "0, "
                    StrWork4 = StrWork4 & "0, "
                    StrWork4 = StrWork4 & "0, "
                    'TotalGenka, TotalGijutsuGenka, TotalBuhinGenka, TotalSonotaGenka, TotalZeiHokenGenka, CustomerCd
                    StrWork4 = StrWork4 & DblWorkCustomerGenka & ", "
                    StrWork4 = StrWork4 & "0, "
                    StrWork4 = StrWork4 & "0, "
                    StrWork4 = StrWork4 & "0, "
                    StrWork4 = StrWork4 & "0, "
                    ' CustomerCd is written unquoted, as in the detail row, while name and kana
                    ' pass through P_GetForDbSetString before quoting.
                    StrWork4 = StrWork4 & WkCustomerCd & ", "
                    'CutomerName, CustomerKana
                    StrWork4 = StrWork4 & "'" & MjComStringProc.P_GetForDbSetString(WkCustomerName & "") & "', "
                    StrWork4 = StrWork4 & "'" & MjComStringProc.P_GetForDbSetString(WkCustomerKana & "") & "', "

                    ''CustomerGroupName, CustomerStaffName, CutomerCityCd, CutomerPostNo, CutomerPrefName, CutomerCityName, CutomerChoikiName, CutomerBanchi, CutomerBuillName, CutomerRoomNo, CutomerTelNo, CutomerTel_InSideNo, CutomerTel_CellNo, CutomerTel_FaxNo, CustomerCarId
                    StrWork4 = StrWork4 & "'', "
                    StrWork4 = StrWork4 & "'', "
                    StrWork4 = StrWork4 & "0, "
                    StrWork4 = StrWork4 & "'', "
                    StrWork4 = StrWork4 & "'', "
                    StrWork4 = StrWork4 & "'', "
                    StrWork4 = StrWork4 & "'', "
                    StrWork4 = StrWork4 & "'', "
                    StrWork4 = StrWork4 & "'', "
                    StrWork4 = StrWork4 & "'', "
                    StrWork4 = StrWork4 & "'', "
                    StrWork4 = StrWork4 & "'', "
                    StrWork4 = StrWork4 & "'', "
                    StrWork4 = StrWork4 & "'', "
                    StrWork4 = StrWork4 & "0, "
                    ''Notes, NotesSecret, StaffName, StaffCd, YushoMushoKbn, BillKubun, BlanchNo, BillingCd
                    StrWork4 = StrWork4 & "'', "
                    StrWork4 = StrWork4 & "'', "
                    StrWork4 = StrWork4 & "'', "
                    StrWork4 = StrWork4 & "0, "
                    StrWork4 = StrWork4 & "'', "
                    StrWork4 = StrWork4 & "0, "
                    StrWork4 = StrWork4 & "0, "
                    StrWork4 = StrWork4 & "0, "
                    ''BillingName, BillingrKana, BillingGroupName, BillingStaffName, BillingCityCd
                    StrWork4 = StrWork4 & "'', "
                    StrWork4 = StrWork4 & "'', "
                    StrWork4 = StrWork4 & "'', "
                    StrWork4 = StrWork4 & "'', "
                    StrWork4 = StrWork4 & "0, "
                    ''BillingPostNo, BillingPrefName, BillingCityName, BillingChoikiName, BillingBanchi, BillingBuillName, BillingRoomNo, BillingTelNo, BillingTel_InSideNo, BillingTel_CellNo, Tel_FaxNo
                    StrWork4 = StrWork4 & "'', "
                    StrWork4 = StrWork4 & "'', "
                    StrWork4 = StrWork4 & "'', "
                    StrWork4 = StrWork4 & "'', "
                    StrWork4 = StrWork4 & "'', "
                    StrWork4 = StrWork4 & "'', "
                    StrWork4 = StrWork4 & "'', "
                    StrWork4 = StrWork4 & "'', "
                    StrWork4 = StrWork4 & "'', "
                    StrWork4 = StrWork4 & "'', "
                    StrWork4 = StrWork4 & "'', "
                    ''BillShimeDay, BillKaishuMonth, BillKaishuDay, BillYear, BillMonth, BillYyyyMm
                    StrWork4 = StrWork4 & "0, "
                    StrWork4 = StrWork4 & "0, "
                    StrWork4 = StrWork4 & "0, "
                    StrWork4 = StrWork4 & "0, "
                    StrWork4 = StrWork4 & "0, "
                    StrWork4 = StrWork4 & "'', "
                    ''MeisaiTankaShosu, HanbaiKbn, YobiNum1, YobiNum2, YobiNum3
                    StrWork4 = StrWork4 & "0, "
                    StrWork4 = StrWork4 & "0, "
                    StrWork4 = StrWork4 & "0, "
                    StrWork4 = StrWork4 & "0, "
                    StrWork4 = StrWork4 & "0, "
                    ''YobiText1, YobiText2, YobiText3, KbnCustomer, DateNoki, DateYobi1～DateYobi5
                    StrWork4 = StrWork4 & "'', "
                    StrWork4 = StrWork4 & "'', "
                    StrWork4 = StrWork4 & "'', "
                    StrWork4 = StrWork4 & "'', "
                    StrWork4 = StrWork4 & "'', "
                    StrWork4 = StrWork4 & "'', "
                    StrWork4 = StrWork4 & "'', "
                    StrWork4 = StrWork4 & "'', "
                    StrWork4 = StrWork4 & "'', "
                    StrWork4 = StrWork4 & "'', "
                    ''ArariTax, ArariNonTax, ArariTotal
                    StrWork4 = StrWork4 & DblHokenkinRate1 & ", "
                    StrWork4 = StrWork4 & DblHokenkinRate2 & ", "
                    StrWork4 = StrWork4 & DblHokenkinRate3 & ", "
                    ''SeikyuKbnNm, UriageKbnNm, OutDate, MinyukinGaku, YobiMoney1～YobiMoney5
                    StrWork4 = StrWork4 & "'', "
                    StrWork4 = StrWork4 & "'', "
                    ' The label '顧客計' goes in the OutDate column, which on detail rows holds the
                    ' sale date.
                    StrWork4 = StrWork4 & "'顧客計', "
                    ' MinyukinGaku is text here: the customer's sum formatted with "#,###" by
                    ' P_NumFormatVB.
                    StrWork4 = StrWork4 & "'" & MjComStringProc.P_NumFormatVB(DblWorkDtOrderCustomerGokeiGaku.ToString(), "#,###") & "', "
                    ' YobiMoney1 takes the customer's YobiMoney1 sum, YobiMoney2 to 4 are 0, and
                    ' YobiMoney5 gets the ordinal before it advances, so the subtotal shares the
                    ' value of the rows it sums.
                    StrWork4 = StrWork4 & DblWorkDtOrderCustomerNyukinGaku & ", "
                    StrWork4 = StrWork4 & "0, "
                    StrWork4 = StrWork4 & "0, "
                    StrWork4 = StrWork4 & "0, "
                    StrWork4 = StrWork4 & CntCustomer & ") "

                    ' Inserted before the current row's detail row, so in insertion order each
                    ' subtotal follows the last row of its customer.
                    ObjOleCmd2 = New OleDbCommand(StrWork3 & StrWork4, ComMjOLE.PubCnectTemp1)
                    ObjOleCmd2.ExecuteNonQuery()
                    ObjOleCmd2.Dispose()


                    '顧客単位の集計ワークをクリア
                    DblSumNyukinGaku2 = 0
                    ' Customer sums restart here; the current row's amounts are added to them
                    ' further down, after this reset.
                    DblWorkCustomerGokeiGaku = 0
                    DblWorkCustomerZeinukiGaku = 0
                    DblWorkCustomerKazeiTaishoGaku = 0
                    DblWorkCustomerHikazeiTaishoGaku = 0
                    DblWorkCustomerKazeiTaishoGakuGenka = 0
                    DblWorkCustomerHikazeiTaishoGakuGenka = 0
                    DblWorkCustomerTaxGaku = 0
                    DblHokenkinRate1 = 0
                    DblHokenkinRate2 = 0
                    DblHokenkinRate3 = 0
                    DblWorkDtOrderCustomerGokeiGaku = 0
                    DblWorkDtOrderCustomerNyukinGaku = 0
                    DblWorkCustomerGenka = 0

                    ' Set to 1, not 0, because the current row, already counted, is the new
                    ' customer's first.
                    CntPrcD1 = 1

                    ' The new customer's key comes from the current row.
                    WkCustomerCd = Trim(Dr.Item("CustomerCd").ToString & "")
                    WkCustomerName = Trim(Dr.Item("CutomerName").ToString & "")
                    WkCustomerKana = Trim(Dr.Item("CustomerKana").ToString & "")

                    CntCustomer = CntCustomer + 1
                    ' This extra step makes the new customer's first detail row skip one SortID,
                    ' e.g. 5 instead of 4 after three rows of A.
                    RecordCount = RecordCount + 1

                End If
            End If

            '見出し      カラム　型　最大長
            'SortID                         int
            StrWork4 = RecordCount & ","
            'OrderNo                         Double
            StrWork4 = StrWork4 & Dr.Item("OrderNo").ToString & ","
            'DateEstimate                           Date            10
            StrWork4 = StrWork4 & "'" & MjComStringProc.P_GetForDbSetString(Dr.Item("DateEstimate").ToString & "") & "', "
            'DatePrintEstimate              Date            10
            StrWork4 = StrWork4 & "'" & MjComStringProc.P_GetForDbSetString(Dr.Item("DatePrintEstimate").ToString & "") & "', "
            'DateOrder                              Date            10
            StrWork4 = StrWork4 & "'" & MjComStringProc.P_GetForDbSetString(Dr.Item("DateOrder").ToString & "") & "', "
            'DateSeikyu                             Date            10
            StrWork4 = StrWork4 & "'" & MjComStringProc.P_GetForDbSetString(Dr.Item("DateSeikyu").ToString & "") & "', "
            'DateSaled                              Date            10
            StrWork4 = StrWork4 & "'" & MjComStringProc.P_GetForDbSetString(Dr.Item("DateSaled").ToString & "") & "', "
            'DatePrintNohinsho              Date            10
            StrWork4 = StrWork4 & "'" & MjComStringProc.P_GetForDbSetString(Dr.Item("DatePrintNohinsho").ToString & "") & "', "
            'DatePrintSeikyusho             Date            10
            StrWork4 = StrWork4 & "'" & MjComStringProc.P_GetForDbSetString(Dr.Item("DatePrintSeikyusho").ToString & "") & "', "
            'NyukinKbn                              int
            StrWork4 = StrWork4 & Dr.Item("NyukinKbn").ToString & ", "
            'DateNyukinYotei                Date            10
            StrWork4 = StrWork4 & "'" & MjComStringProc.P_GetForDbSetString(Dr.Item("DateNyukinYotei").ToString & "") & "', "
            'DateNyukinKanryo               Date            10
            StrWork4 = StrWork4 & "'" & MjComStringProc.P_GetForDbSetString(Dr.Item("DateNyukinKanryo").ToString & "") & "', "
            'ReportType                             int
            StrWork4 = StrWork4 & Dr.Item("ReportType").ToString & ", "
            'TotalNyukinGaku                Double
            If IsNumeric(Dr.Item("TotalNyukinGaku").ToString) = True Then
                ' Each amount is parsed only when IsNumeric accepts its text; a null column reads
                ' as empty text and, like any other non-numeric text, counts as 0 both in the row
                ' and in the sums.
                DblWork = CDbl(Dr.Item("TotalNyukinGaku").ToString)
            Else
                DblWork = 0
            End If

            ' The parsed value goes into the row, the grand sum and the customer sum, so subtotal
            ' and total rows match the sums of the written detail values; the following amount
            ' columns repeat this pattern.
            StrWork4 = StrWork4 & DblWork & ", "
            DblSumNyukinGaku1 = DblSumNyukinGaku1 + DblWork
            DblSumNyukinGaku2 = DblSumNyukinGaku2 + DblWork

            'TotalGokeiGaku                 Double
            If IsNumeric(Dr.Item("TotalGokeiGaku").ToString) = True Then
                DblWork = CDbl(Dr.Item("TotalGokeiGaku").ToString)
            Else
                DblWork = 0
            End If
            StrWork4 = StrWork4 & DblWork & ", "
            DblSumGokeiGaku1 = DblSumGokeiGaku1 + DblWork
            DblWorkCustomerGokeiGaku = DblWorkCustomerGokeiGaku + DblWork

            'TotalZeinukiGaku               Double
            If IsNumeric(Dr.Item("TotalZeinukiGaku").ToString) = True Then
                DblWork = CDbl(Dr.Item("TotalZeinukiGaku").ToString)
            Else
                DblWork = 0
            End If
            StrWork4 = StrWork4 & DblWork & ", "
            DblSumZeinukiGaku1 = DblSumZeinukiGaku1 + DblWork
            DblWorkCustomerZeinukiGaku = DblWorkCustomerZeinukiGaku + DblWork

            'TotalKazeiTaishoGaku           Double
            If IsNumeric(Dr.Item("TotalKazeiTaishoGaku").ToString) = True Then
                DblWork = CDbl(Dr.Item("TotalKazeiTaishoGaku").ToString)
            Else
                DblWork = 0
            End If
            StrWork4 = StrWork4 & DblWork & ", "
            DblSumKazeiTaishoGaku1 = DblSumKazeiTaishoGaku1 + DblWork
            DblWorkCustomerKazeiTaishoGaku = DblWorkCustomerKazeiTaishoGaku + DblWork

            'TotalHikazeiTaishoGaku 	Double
            If IsNumeric(Dr.Item("TotalHikazeiTaishoGaku").ToString) = True Then
                DblWork = CDbl(Dr.Item("TotalHikazeiTaishoGaku").ToString)
            Else
                DblWork = 0
            End If
            StrWork4 = StrWork4 & DblWork & ", "
            DblSumHikazeiTaishoGaku1 = DblSumHikazeiTaishoGaku1 + DblWork
            DblWorkCustomerHikazeiTaishoGaku = DblWorkCustomerHikazeiTaishoGaku + DblWork

            'TotalKazeiTaishoGakuGenka  	Double
            If IsNumeric(Dr.Item("TotalKazeiTaishoGakuGenka").ToString) = True Then
                DblWork = CDbl(Dr.Item("TotalKazeiTaishoGakuGenka").ToString)
            Else
                DblWork = 0
            End If
            StrWork4 = StrWork4 & DblWork & ", "
            DblSumKazeiTaishoGakuGenka1 = DblSumKazeiTaishoGakuGenka1 + DblWork
            DblWorkCustomerKazeiTaishoGakuGenka = DblWorkCustomerKazeiTaishoGakuGenka + DblWork

            'TotalHikazeiTaishoGakuGenka 	Double
            If IsNumeric(Dr.Item("TotalHikazeiTaishoGakuGenka").ToString) = True Then
                DblWork = CDbl(Dr.Item("TotalHikazeiTaishoGakuGenka").ToString)
            Else
                DblWork = 0
            End If
            StrWork4 = StrWork4 & DblWork & ", "
            DblSumHikazeiTaishoGakuGenka1 = DblSumHikazeiTaishoGakuGenka1 + DblWork
            DblWorkCustomerHikazeiTaishoGakuGenka = DblWorkCustomerHikazeiTaishoGakuGenka + DblWork

            'TaxRitsu                               Double
            If IsNumeric(Dr.Item("TaxRitsu").ToString) = True Then
                DblWork = CDbl(Dr.Item("TaxRitsu").ToString)
            Else
                DblWork = 0
            End If
            ' TaxRitsu is parsed the same way but is not summed.
            StrWork4 = StrWork4 & DblWork & ", "
            'TaxKbn, TaxHasuShori, TotalTaxGaku, TotalGijutsu, TotalBuhin, TotalSonota, TotalZeiHoken, TotalNebiki, TotalGenka
            StrWork4 = StrWork4 & Dr.Item("TaxKbn").ToString & ", "
            StrWork4 = StrWork4 & Dr.Item("TaxHasuShori").ToString & ", "
            ' TotalTaxGaku follows the parse-and-sum pattern.
            If IsNumeric(Dr.Item("TotalTaxGaku").ToString) = True Then
                DblWork = CDbl(Dr.Item("TotalTaxGaku").ToString)
            Else
                DblWork = 0
            End If
            StrWork4 = StrWork4 & DblWork & ", "
            DblSumTaxGaku1 = DblSumTaxGaku1 + DblWork
            DblWorkCustomerTaxGaku = DblWorkCustomerTaxGaku + DblWork

            ' These breakdown amounts go through Val, which takes the leading number of the text
            ' and yields 0 for text without one; they are not summed.
            StrWork4 = StrWork4 & CStr(Val(Dr.Item("TotalGijutsu").ToString)) & ", "
            StrWork4 = StrWork4 & CStr(Val(Dr.Item("TotalBuhin").ToString)) & ", "
            StrWork4 = StrWork4 & CStr(Val(Dr.Item("TotalSonota").ToString)) & ", "
            StrWork4 = StrWork4 & CStr(Val(Dr.Item("TotalZeiHoken").ToString)) & ", "
            StrWork4 = StrWork4 & CStr(Val(Dr.Item("TotalNebiki").ToString)) & ", "
            StrWork4 = StrWork4 & CStr(Val(Dr.Item("TotalGenka").ToString)) & ", "

            ' TotalGenka is written above as a number (0 when empty) but added to the totals only when numeric. The
            ' string is converted implicitly because Option Strict is Off.
            If IsNumeric(Trim(Dr.Item("TotalGenka").ToString & "")) = True Then
                DblSumGenka1 = DblSumGenka1 + Trim(Dr.Item("TotalGenka").ToString & "")
                DblWorkCustomerGenka = DblWorkCustomerGenka + Trim(Dr.Item("TotalGenka").ToString & "")
            End If
            ' The cost breakdown columns use Val as well and are not summed.
            StrWork4 = StrWork4 & CStr(Val(Dr.Item("TotalGijutsuGenka").ToString)) & ", "
            StrWork4 = StrWork4 & CStr(Val(Dr.Item("TotalBuhinGenka").ToString)) & ", "
            StrWork4 = StrWork4 & CStr(Val(Dr.Item("TotalSonotaGenka").ToString)) & ", "
            StrWork4 = StrWork4 & CStr(Val(Dr.Item("TotalZeiHokenGenka").ToString)) & ", "
            ' CustomerCd is inserted unquoted, while name and kana are quoted after
            ' P_GetForDbSetString.
            StrWork4 = StrWork4 & Dr.Item("CustomerCd").ToString & ", "
            StrWork4 = StrWork4 & "'" & MjComStringProc.P_GetForDbSetString(Dr.Item("CutomerName").ToString & "") & "', "
            StrWork4 = StrWork4 & "'" & MjComStringProc.P_GetForDbSetString(Dr.Item("CustomerKana").ToString & "") & "', "

            ''CustomerGroupName, CustomerStaffName, CutomerCityCd, CutomerPostNo, CutomerPrefName, CutomerCityName, CutomerChoikiName, CutomerBanchi, CutomerBuillName, CutomerRoomNo, CutomerTelNo, CutomerTel_InSideNo, CutomerTel_CellNo, CutomerTel_FaxNo, CustomerCarId
            StrWork4 = StrWork4 & "'', "
            ' Customer address and contact columns are not copied: text columns get '' and
            ' CutomerCityCd and CustomerCarId get 0.
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "0, "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "0, "

            'Notes
            ArItemValue(1) = ""
            ' When PubIntProductOfKind is 2, Notes is taken from YobiText1.
            If ComMjVariable.PubIntProductOfKind = 2 Then
                ArItemValue(1) = Dr.Item("YobiText1").ToString
            End If
            ' Otherwise, or when YobiText1 is empty, Notes comes from
            ' P_GetTransDtOrderMemberTopOneString called with the trimmed OrderNo.
            If ArItemValue(1) = "" Then
                ArItemValue(1) = MjComTranslator.P_GetTransDtOrderMemberTopOneString(Trim(Dr.Item("OrderNo").ToString & ""))
            End If
            StrWork4 = StrWork4 & "'" & MjComStringProc.P_GetForDbSetString(ArItemValue(1)) & "', "

            'NotesSecret, StaffName, StaffCd, YushoMushoKbn, BillKubun, BlanchNo, BillingCd
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "0, "
            StrWork4 = StrWork4 & "'', "
            ' BillKubun is copied as text and also drives SeikyuKbnNm and MinyukinGaku below.
            StrWork4 = StrWork4 & "'" & MjComStringProc.P_GetForDbSetString(Dr.Item("BillKubun").ToString & "") & "', "
            StrWork4 = StrWork4 & "0, "
            ' BillingCd is inserted unquoted; the billing name and address columns after it are
            ' left empty or 0.
            StrWork4 = StrWork4 & Dr.Item("BillingCd").ToString & ", "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "0, "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "0, "
            StrWork4 = StrWork4 & "0, "
            StrWork4 = StrWork4 & "0, "
            StrWork4 = StrWork4 & "0, "
            StrWork4 = StrWork4 & "0, "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "0, "
            ' HanbaiKbn is copied, BillKubun2 is stored in the YobiNum1 column, YobiNum2 gets 0
            ' and YobiNum3 is copied.
            StrWork4 = StrWork4 & Dr.Item("HanbaiKbn").ToString & ", "
            StrWork4 = StrWork4 & Dr.Item("BillKubun2").ToString & ", "
            StrWork4 = StrWork4 & "0, "
            StrWork4 = StrWork4 & Dr.Item("YobiNum3").ToString & ", "
            'YobiText1, YobiText2, YobiText3, KbnCustomer, DateNoki, DateYobi1～DateYobi5

            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "

            'ArariTax
            If IsNumeric(Trim(Dr.Item("TotalKazeiTaishoGaku").ToString & "")) = True And _
               IsNumeric(Trim(Dr.Item("TotalKazeiTaishoGakuGenka").ToString & "")) = True Then
                DblWork = (Trim(Dr.Item("TotalKazeiTaishoGaku").ToString & "") - _
                           Trim(Dr.Item("TotalKazeiTaishoGakuGenka").ToString & "")) & ", "
            Else
                DblWork = 0
            End If

            ' The value from the branch above goes into ArariTax and into the grand and customer
            ' taxable gross profit sums.
            StrWork4 = StrWork4 & DblWork & ", "
            DblSumGrossRieki1 = DblSumGrossRieki1 + DblWork
            DblHokenkinRate1 = DblHokenkinRate1 + DblWork

            'ArariNonTax
            If IsNumeric(Dr.Item("TotalHikazeiTaishoGaku").ToString) = True And _
               IsNumeric(Dr.Item("TotalHikazeiTaishoGakuGenka").ToString) = True Then
                ' ArariNonTax is the non-taxable amount minus its cost, only when both parse, else
                ' 0; e.g. 2000 and 1500 give 500.
                DblWork = CDbl(Dr.Item("TotalHikazeiTaishoGaku").ToString) - _
                          CDbl(Dr.Item("TotalHikazeiTaishoGakuGenka").ToString)
            Else
                DblWork = 0
            End If

            StrWork4 = StrWork4 & DblWork & ", "
            DblSumGrossRieki2 = DblSumGrossRieki2 + DblWork
            DblHokenkinRate2 = DblHokenkinRate2 + DblWork

            'ArariTotal
            If IsNumeric(Trim(Dr.Item("TotalKazeiTaishoGaku").ToString & "")) = True And _
               IsNumeric(Trim(Dr.Item("TotalKazeiTaishoGakuGenka").ToString & "")) = True Then
                DblWork = (Trim(Dr.Item("TotalKazeiTaishoGaku").ToString & "") - _
                           Trim(Dr.Item("TotalKazeiTaishoGakuGenka").ToString & "")) & ", "
            Else
                DblWork = 0
            End If

            If IsNumeric(Dr.Item("TotalHikazeiTaishoGaku").ToString) = True And _
               IsNumeric(Dr.Item("TotalHikazeiTaishoGakuGenka").ToString) = True Then
                ' ArariTotal starts from the taxable branch above and adds the non-taxable
                ' difference only when both of those parse, so a missing non-taxable pair leaves
                ' just the taxable part.
                DblWork = DblWork + CDbl(Dr.Item("TotalHikazeiTaishoGaku").ToString) - _
                                    CDbl(Dr.Item("TotalHikazeiTaishoGakuGenka").ToString)
            End If

            StrWork4 = StrWork4 & DblWork & ", "
            DblSumGrossRieki3 = DblSumGrossRieki3 + DblWork
            DblHokenkinRate3 = DblHokenkinRate3 + DblWork

            'SeikyuKbnNm
            Select Case Trim(Dr.Item("BillKubun").ToString & "")
                ' SeikyuKbnNm from BillKubun: 0 or 1 give '発', 2 gives '月', 3 defers to BillKubun2
                ' with the same mapping, and any other value leaves it empty.
                Case "0", "1"
                    StrWork4 = StrWork4 & "'発', "
                Case "2"
                    StrWork4 = StrWork4 & "'月', "
                Case "3"
                    Select Case Trim(Dr.Item("BillKubun2").ToString & "")
                        Case "0", "1"
                            StrWork4 = StrWork4 & "'発', "
                        Case "2"
                            StrWork4 = StrWork4 & "'月', "
                        Case "3"
                            StrWork4 = StrWork4 & "'', "
                        Case Else
                            StrWork4 = StrWork4 & "'', "
                    End Select
                Case Else
                    StrWork4 = StrWork4 & "'', "
            End Select

            'UriageKbnNm
            If Trim(Dr.Item("YobiNum3").ToString & "") = "1" Then
                ' UriageKbnNm is '×' only when YobiNum3 is "1".
                StrWork4 = StrWork4 & "'×', "
            Else
                StrWork4 = StrWork4 & "'', "
            End If


            'OutDate
            Select Case (InIntMode)
                ' Both mode branches write the same OutDate: DateSaled when IsDate accepts it,
                ' otherwise '---'.
                Case 2 '施工基準日順
                    If IsDate(Trim(Dr.Item("DateSaled").ToString)) = True Then
                        StrWork4 = StrWork4 & "'" & MjComStringProc.P_GetForDbSetString(Dr.Item("DateSaled").ToString & "") & "', "
                    Else
                        StrWork4 = StrWork4 & "'---', "
                    End If
                Case Else
                    If IsDate(Trim(Dr.Item("DateSaled").ToString)) = True Then
                        StrWork4 = StrWork4 & "'" & MjComStringProc.P_GetForDbSetString(Dr.Item("DateSaled").ToString & "") & "', "
                    Else
                        StrWork4 = StrWork4 & "'---', "
                    End If
            End Select

            'MinyukinGaku（請求残）
            If IsNumeric(Dr.Item("TotalNyukinGaku").ToString) = True And _
               IsNumeric(Dr.Item("TotalGokeiGaku").ToString) = True Then
                ' Per-row outstanding value: TotalGokeiGaku minus TotalNyukinGaku when both parse,
                ' else 0; e.g. 11000 billed and 8000 received give 3000.
                DblWork = CDbl(Dr.Item("TotalGokeiGaku").ToString) - _
                          CDbl(Dr.Item("TotalNyukinGaku").ToString)
            Else
                DblWork = 0
            End If

            ' Rows with YobiNum3 "1" leave MinyukinGaku empty and add nothing to its sums.
            If Trim(Dr.Item("YobiNum3").ToString & "") = "1" Then
                StrWork4 = StrWork4 & "'', "
            Else
                ' Otherwise BillKubun 0 or 1, or 3 with BillKubun2 other than 2, show the value
                ' formatted "#,###" and add it to the grand and customer sums; BillKubun 2, 3 with
                ' BillKubun2 of 2, and any other value show empty text and add nothing.
                Select Case Trim(Dr.Item("BillKubun").ToString & "")
                    Case "2"
                        StrWork4 = StrWork4 & "'', "
                    Case "0", "1"
                        StrWork4 = StrWork4 & "'" & MjComStringProc.P_NumFormatVB(DblWork.ToString, "#,###") & "', "
                        DblSeikyuAmari2 = DblSeikyuAmari2 + DblWork
                        DblWorkDtOrderCustomerGokeiGaku = DblWorkDtOrderCustomerGokeiGaku + DblWork
                    Case "3"
                        Select Case Trim(Dr.Item("BillKubun2").ToString & "")
                            Case "2"
                                StrWork4 = StrWork4 & "'', "
                            Case Else
                                StrWork4 = StrWork4 & "'" & MjComStringProc.P_NumFormatVB(DblWork.ToString, "#,###") & "', "
                                DblSeikyuAmari2 = DblSeikyuAmari2 + DblWork
                                DblWorkDtOrderCustomerGokeiGaku = DblWorkDtOrderCustomerGokeiGaku + DblWork
                        End Select
                    Case Else
                        StrWork4 = StrWork4 & "'', "
                End Select
            End If

            'YobiMoney1（未入金額）
            If IsNumeric(Trim(Dr.Item("TotalKazeiTaishoGakuGenka").ToString & "")) = True Then
                ' YobiMoney1 is TotalGokeiGaku minus both cost amounts, each cost counted only
                ' when numeric; e.g. 11000 with costs 6000 and 1000 gives 4000, and a non-numeric
                ' TotalGokeiGaku gives the negative of the costs.
                DblWork = CDbl(Trim(Dr.Item("TotalKazeiTaishoGakuGenka").ToString & ""))
            Else
                DblWork = 0
            End If
            If IsNumeric(Dr.Item("TotalHikazeiTaishoGakuGenka").ToString) = True Then
                DblWork = DblWork + CDbl(Dr.Item("TotalHikazeiTaishoGakuGenka").ToString)
            End If
            If IsNumeric(Dr.Item("TotalGokeiGaku").ToString) = True Then
                DblWork = CDbl(Dr.Item("TotalGokeiGaku").ToString) - DblWork
            Else
                DblWork = 0 - DblWork
            End If
            StrWork4 = StrWork4 & DblWork & ", "
            DblSumMinyukinGaku1 = DblSumMinyukinGaku1 + DblWork

            ' Unlike MinyukinGaku, this value is summed for every row whatever its billing class.
            DblWorkDtOrderCustomerNyukinGaku = DblWorkDtOrderCustomerNyukinGaku + DblWork
            StrWork4 = StrWork4 & "0, "
            StrWork4 = StrWork4 & "0, "
            StrWork4 = StrWork4 & "0, "
            ' YobiMoney5 tags the row with its customer ordinal.
            StrWork4 = StrWork4 & CntCustomer & ") "

            ' Each detail row is inserted as soon as it is built, on the temp connection.
            ObjOleCmd1 = New OleDbCommand(StrWork3 & StrWork4, ComMjOLE.PubCnectTemp1)
            ObjOleCmd1.ExecuteNonQuery()
            ObjOleCmd1.Dispose()
        Loop

        '最後の顧客計
        If RecordCount > 0 Then
            ' The last customer never meets a change, so its subtotal is written here, with
            ' OrderNo equal to CntPrcD1 itself because no following row has been counted (2 for
            ' customer B in the example).
            StrWork4 = "-1,"
            'OrderNo
            StrWork4 = StrWork4 & CntPrcD1 & ", "
            'DateEstimate, DatePrintEstimate, DateOrder, DateSeikyu, DateSaled, DatePrintNohinsho, DatePrintSeikyusho
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            'NyukinKbn, DateNyukinYotei, DateNyukinKanryo, ReportType, TotalNyukinGaku
            StrWork4 = StrWork4 & "0, "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "0, "
            ' Same layout and values as the subtotal built at a change; an edit to one must be
            ' made to the other.
            StrWork4 = StrWork4 & DblSumNyukinGaku2 & ", "
            'TotalGokeiGaku, TotalZeinukiGaku, TotalKazeiTaishoGaku, TotalHikazeiTaishoGaku, TotalKazeiTaishoGakuGenka, TotalHikazeiTaishoGakuGenka
            StrWork4 = StrWork4 & DblWorkCustomerGokeiGaku & ", "
            StrWork4 = StrWork4 & DblWorkCustomerZeinukiGaku & ", "
            StrWork4 = StrWork4 & DblWorkCustomerKazeiTaishoGaku & ", "
            StrWork4 = StrWork4 & DblWorkCustomerHikazeiTaishoGaku & ", "
            StrWork4 = StrWork4 & DblWorkCustomerKazeiTaishoGakuGenka & ", "
            StrWork4 = StrWork4 & DblWorkCustomerHikazeiTaishoGakuGenka & ", "
            'TaxRitsu, TaxKbn, TaxHasuShori, TotalTaxGaku
            StrWork4 = StrWork4 & "0, "
            StrWork4 = StrWork4 & "0, "
            StrWork4 = StrWork4 & "0, "
            StrWork4 = StrWork4 & DblWorkCustomerTaxGaku & ", "
            'TotalGijutsu, TotalBuhin, TotalSonota, TotalZeiHoken, TotalNebiki
            StrWork4 = StrWork4 & "0, "
            StrWork4 = StrWork4 & "0, "
            StrWork4 = StrWork4 & "0, "
            StrWork4 = StrWork4 & "0, "
            StrWork4 = StrWork4 & "0, "
            'TotalGenka	    Double			
            StrWork4 = StrWork4 & DblWorkCustomerGenka & ", "
            StrWork4 = StrWork4 & "0, "
            StrWork4 = StrWork4 & "0, "
            StrWork4 = StrWork4 & "0, "
            StrWork4 = StrWork4 & "0, "
            'CustomerCd   int	
            StrWork4 = StrWork4 & WkCustomerCd & ", "
            'CutomerName, CustomerKana
            StrWork4 = StrWork4 & "'" & MjComStringProc.P_GetForDbSetString(WkCustomerName & "") & "', "
            StrWork4 = StrWork4 & "'" & MjComStringProc.P_GetForDbSetString(WkCustomerKana & "") & "', "

            ''CustomerGroupName, CustomerStaffName, CutomerCityCd, CutomerPostNo, CutomerPrefName, CutomerCityName, CutomerChoikiName, CutomerBanchi, CutomerBuillName, CutomerRoomNo, CutomerTelNo, CutomerTel_InSideNo, CutomerTel_CellNo, CutomerTel_FaxNo, CustomerCarId
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "0, "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "0, "
            ''Notes, NotesSecret, StaffName, StaffCd, YushoMushoKbn, BillKubun, BlanchNo, BillingCd
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "0, "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "0, "
            StrWork4 = StrWork4 & "0, "
            StrWork4 = StrWork4 & "0, "
            ''BillingName, BillingrKana, BillingGroupName, BillingStaffName, BillingCityCd
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "0, "
            ''BillingPostNo, BillingPrefName, BillingCityName, BillingChoikiName, BillingBanchi, BillingBuillName, BillingRoomNo, BillingTelNo, BillingTel_InSideNo, BillingTel_CellNo, Tel_FaxNo
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            ''BillShimeDay, BillKaishuMonth, BillKaishuDay, BillYear, BillMonth, BillYyyyMm
            StrWork4 = StrWork4 & "0, "
            StrWork4 = StrWork4 & "0, "
            StrWork4 = StrWork4 & "0, "
            StrWork4 = StrWork4 & "0, "
            StrWork4 = StrWork4 & "0, "
            StrWork4 = StrWork4 & "'', "
            ''MeisaiTankaShosu, HanbaiKbn, YobiNum1, YobiNum2, YobiNum3
            StrWork4 = StrWork4 & "0, "
            StrWork4 = StrWork4 & "0, "
            StrWork4 = StrWork4 & "0, "
            StrWork4 = StrWork4 & "0, "
            StrWork4 = StrWork4 & "0, "
            ''YobiText1, YobiText2, YobiText3, KbnCustomer, DateNoki, DateYobi1～DateYobi5
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            ''ArariTax, ArariNonTax, ArariTotal
            StrWork4 = StrWork4 & DblHokenkinRate1 & ", "
            StrWork4 = StrWork4 & DblHokenkinRate2 & ", "
            StrWork4 = StrWork4 & DblHokenkinRate3 & ", "
            ''SeikyuKbnNm, UriageKbnNm, OutDate, MinyukinGaku, YobiMoney1～YobiMoney5
            StrWork4 = StrWork4 & "'', "
            StrWork4 = StrWork4 & "'', "
            ' The same '顧客計' label marks this subtotal in the OutDate column.
            StrWork4 = StrWork4 & "'顧客計', "
            StrWork4 = StrWork4 & "'" & MjComStringProc.P_NumFormatVB(DblWorkDtOrderCustomerGokeiGaku.ToString(), "#,###") & "', "
            StrWork4 = StrWork4 & DblWorkDtOrderCustomerNyukinGaku & ", "
            StrWork4 = StrWork4 & "0, "
            StrWork4 = StrWork4 & "0, "
            StrWork4 = StrWork4 & "0, "
            ' The last customer's ordinal, shared with its detail rows.
            StrWork4 = StrWork4 & CntCustomer & ") "
            ObjOleCmd4 = New OleDbCommand(StrWork3 & StrWork4, ComMjOLE.PubCnectTemp1)
            ObjOleCmd4.ExecuteNonQuery()
            ObjOleCmd4.Dispose()

            '合計
            StrWork4 = "0, " & CntPrcCustomer & ", '', '', '', '', '', '', '', 0, "
            ' The row opened above has SortID 0 and OrderNo equal to the detail rows read; the
            ' literal blocks that follow must still match the column list one for one.
            StrWork4 = StrWork4 & "'', '', 0,"

            ' The grand sums fill the same Total columns the subtotals use.
            StrWork4 = StrWork4 & DblSumNyukinGaku1 & ", "
            StrWork4 = StrWork4 & DblSumGokeiGaku1 & ", "
            StrWork4 = StrWork4 & DblSumZeinukiGaku1 & ", "
            StrWork4 = StrWork4 & DblSumKazeiTaishoGaku1 & ", "
            StrWork4 = StrWork4 & DblSumHikazeiTaishoGaku1 & ", "
            StrWork4 = StrWork4 & DblSumKazeiTaishoGakuGenka1 & ", "
            StrWork4 = StrWork4 & DblSumHikazeiTaishoGakuGenka1 & ", "
            StrWork4 = StrWork4 & "0, 0, 0, "
            StrWork4 = StrWork4 & DblSumTaxGaku1 & ", "
            StrWork4 = StrWork4 & "0, 0, 0, 0, "
            StrWork4 = StrWork4 & "0, "
            ' TotalGenka gets the grand cost sum; the breakdown columns are 0.
            StrWork4 = StrWork4 & DblSumGenka1 & ", "
            StrWork4 = StrWork4 & "0, 0, 0, 0, 0, "
            StrWork4 = StrWork4 & "'', '', '', '', 0, '', '', '', '', '', '', '', "
            StrWork4 = StrWork4 & "'', '', '', '', "
            StrWork4 = StrWork4 & "0, '',  '',  '', 0, '',0, "
            StrWork4 = StrWork4 & "0, 0, '', '', '', '', 0, "
            StrWork4 = StrWork4 & "'', '', '', '', '', '', '', '', '', '', '', 0, 0, 0, 0, 0, '', 0, "
            StrWork4 = StrWork4 & "0, 0, 0, 0, "
            StrWork4 = StrWork4 & "'', '', '', '', '', '', '', '', '', '', "
            ' Grand gross profit sums, one per Arari column.
            StrWork4 = StrWork4 & DblSumGrossRieki1 & ", "
            StrWork4 = StrWork4 & DblSumGrossRieki2 & ", "
            StrWork4 = StrWork4 & DblSumGrossRieki3 & ", "
            StrWork4 = StrWork4 & "'', '', "
            StrWork4 = StrWork4 & "'合　計', "
            ' MinyukinGaku gets the grand sum of displayed outstanding values, formatted like the
            ' detail rows.
            StrWork4 = StrWork4 & "'" & MjComStringProc.P_NumFormatVB(DblSeikyuAmari2.ToString, "#,###") & "', "
            StrWork4 = StrWork4 & DblSumMinyukinGaku1 & ", "
            ' YobiMoney2 to YobiMoney4 take the CntAnken counters and YobiMoney5 gets 0, which no
            ' customer ordinal uses since ordinals start at 1.
            StrWork4 = StrWork4 & CntAnken1 & ", "
            StrWork4 = StrWork4 & CntAnken2 & ", "
            StrWork4 = StrWork4 & CntAnken3 & ", "
            StrWork4 = StrWork4 & "0) "
            ObjOleCmd3 = New OleDbCommand(StrWork3 & StrWork4, ComMjOLE.PubCnectTemp1)
            ObjOleCmd3.ExecuteNonQuery()
            ObjOleCmd3.Dispose()
        End If

        '抽出件数をセット
        RtnCnt = RecordCount

        ' The early exits above happen before the reader and command exist. The Finally block
        ' closes them whether or not an insert fails.
        Finally
        Dr.Close()
        ObjOleCmd.Dispose()
        End Try

ExitSub:
        ' Returns 0 on the early exits; otherwise the RecordCount value, which counts detail rows
        ' plus one per customer change, e.g. 6 for customers with 3 and 2 rows.
        Return RtnCnt
    End Function
End Class
