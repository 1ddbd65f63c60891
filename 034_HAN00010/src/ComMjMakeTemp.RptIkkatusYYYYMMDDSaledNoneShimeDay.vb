' Builds batch-invoice temporary rows for customers in an aggregate table who have a billed amount
' or a deposit but no sales in the period. It picks customers whose billing closing day matches
' the target date, skips those already in TmpRptHANA4WPMain, gets each one's deposit total and the
' deposit-table rows to update or remove, and composes an addressed header plus a single
' carry-forward detail line. All values are first gathered into parallel 1-based arrays while the
' reader on PubCnDat is open. Only after the reader closes are INSERT statements built and run on
' PubCnectTemp1 inside one transaction, with each customer's detail rows padded with default lines
' up to the paper type's line count. The return value is the number of customers written, or 0.
Partial Module ComMjMakeTemp

    Public Function P_MakeTmpRptIkkatusYYYYMMDDSaledNoneShimeDay( _
                                    ByVal InStrTargetTable As String, _
                                    ByVal InStrTargetBillYYYYMMDD As String, _
                                    ByVal InIntDateMode As Integer, _
                                    ByVal InIntTypeMode As Integer, _
                                    ByVal InStrNyukinYYYYMMDD As String, _
                                    ByRef OutStrNyukinAddTableIndex() As String, _
                                    ByRef OutStrNyukinDelTableIndex() As String, _
                                    ByVal InStrPrintMode As String _
                                    ) As Integer

        '機能：集計テーブルの売上なし得意先分を一括請求用Tmp(TmpRptHANA4WPMain/Sub)に作成
        '引数：(In)InStrTargetTable          :Target集計テーブル名
        '     ：(In)InStrTargetBillYYYYMMDD   :Target請求書年月日
        '     ：(In)InIntDateMode             :販売明細日付印字選択
        '     ：(In)InIntTypeMode             :用紙タイプ
        '     ：(In)InStrNyukinYYYYMMDD       :入金日付
        '     ：(Out)OutStrNyukinAddTableIndex():入金Td更新テーブル（得意先コード、テーブル、インデックスのTab区切り）
        '     ：(Out)OutStrNyukinDelTableIndex():入金Tdから削除するテーブル（得意先コード、テーブル、インデックスのTab区切り）
        '     ：(In)InStrPrintMode            :印刷モード
        'RETV：Integer 0:作成データなし・エラー,>0:作成した得意先数

        Dim BlnCloseReOpenMode As Boolean
        Dim DblLineHeight As Double
        ' True when the target date is handled as a month-end close: every closing day from the
        ' month's last day up to 31 is selected, plus customers with no closing day (Null or 0).
        ' False selects only customers whose BillShimeDay equals the target day.
        Dim BlnWhereDateCloseLast As Boolean '請求確定=月末 True

        Dim WCommand As OleDb.OleDbCommand
        Dim pReader As OleDb.OleDbDataReader
        Dim DatStartTime As Date

        ' Main用
        Dim StrIkkOrderNo() As String
        ' These arrays, together with StrIkkOrderNo above, run parallel by index and hold one
        ' header row per accepted customer starting at index 1. Element 0 stays empty, so UBound
        ' equals the number of customers, and that number becomes the return value.
        Dim StrIkkTopRight1() As String
        Dim StrIkkTopRight2() As String
        Dim IntIkkCustomerCd() As Integer
        Dim StrIkkCutomerName() As String
        Dim StrIkkCustomerKana() As String
        Dim StrIkkCutomerGroup() As String
        Dim StrIkkCutomerStaffName() As String
        Dim StrIkkCityCd() As String
        Dim StrIkkPostNo() As String
        Dim StrIkkAddress1() As String
        Dim StrIkkAddress2() As String
        Dim StrIkkAddress3() As String
        Dim StrIkkTelNoView() As String
        Dim StrIkkNotes() As String
        Dim StrIkkStaffName() As String
        Dim IntIkkStaffCd() As Integer
        Dim StrIkkHanbaiKbnNm() As String
        Dim StrIkkBillingCd() As String
        Dim StrIkkYobiMemo0() As String
        Dim StrIkkYobiMemo1() As String
        Dim StrIkkYobiMemo2() As String
        Dim StrIkkYobiMemo3() As String
        Dim StrIkkYobiMemo4() As String
        Dim StrIkkYobiMemo5() As String
        Dim StrIkkYobiMemo6() As String
        Dim StrIkkYobiMemo7() As String
        Dim StrIkkYobiMemo8() As String
        Dim StrIkkYobiMemo9() As String
        Dim DblIkkZenkai() As Double
        Dim DblIkkNyukin() As Double
        Dim DblIkkZan() As Double
        Dim DblIkkUri() As Double
        Dim DblIkkSeikyu() As Double
        Dim DblIkkTax() As Double

        ' Sub用
        Dim StrSubOrderNo() As String
        ' The Sub arrays are parallel by index from 1 as well, one element per detail line.
        ' StrSubOrderNo carries the customer code so the paging pass can tell where one customer's
        ' lines end and the next customer's begin.
        Dim IntSubIndex() As Integer
        Dim IntSubBlcNoSub() As Integer
        Dim IntSubShohinIdKey() As Integer
        Dim StrSubGrp1() As String
        Dim StrSubGrp2() As String
        Dim StrSubGrp3() As String
        Dim StrSubGrp4() As String
        Dim StrSubHinmei() As String
        Dim StrSubPrice() As String
        Dim StrSubSuryo() As String
        Dim StrSubUnit() As String
        Dim StrSubBuhinMoney() As String
        Dim StrSubGijutsuMoney() As String
        Dim StrSubShohiyoMoney() As String
        Dim DblSubKazeiMoney() As Double
        Dim DblSubNebiki() As Double
        Dim DblSubHiKazeiMoney() As Double
        Dim DblSubKazeiTax() As Double
        Dim StrSubTaxKbn() As String
        Dim DblSubTaxRitsu() As Double
        Dim DblSubSeikyuMem() As Double
        Dim DblSubNyukinMem() As Double
        Dim StrSubDateSaled() As String
        Dim DblSubTax As Double

        '入金Td
        Dim StrNyukinAddTable() As String
        ' Filled for one customer at a time by the deposit lookup, with table names and row
        ' indexes from element 1. They are reset to a single element before each call, so UBound
        ' reports only that customer's entries.
        Dim IntNyukinAddIndex() As Integer
        Dim StrNyukinDelTable() As String
        Dim IntNyukinDelIndex() As Integer
        Dim DblNyukinGaku As Double
        ' Billed amount read from the aggregate row. It becomes the header's previous-balance
        ' figure. A non-numeric or empty value counts as 0.
        Dim DblKonkaiSeikyuKin As Double

        Dim StrTopRightWork As String
        Dim StrKbnCustomer As String
        Dim StrPrefName As String
        Dim StrCityName As String
        Dim StrChoikiName As String
        Dim StrBanchi As String
        Dim StrBuillName As String
        Dim StrRoomNo As String
        Dim StrCityWork() As String

        Dim Cnt As Integer
        Dim IntLoop As Integer
        Dim IntErrCount As Integer
        Dim CntSub As Integer
        Dim CntMain As Integer
        Dim IntExecCount As Integer
        Dim IntSubSqlCount As Integer
        Dim IntSubCount As Integer
        ' Customer code of the detail rows currently being paged. When StrSubOrderNo differs from
        ' it, the previous customer's page is padded and the counters restart.
        Dim IntKeepNoOrder As Integer
        Dim IntLineNo As Integer
        ' Detail lines per page for the paper type. A value of 0 means the type was not
        ' recognised, and then nothing is queried or written.
        Dim IntLineMax As Integer
        Dim IntChkTypePrint As Integer
        Dim CntNyukinAdd As Integer
        Dim CntNyukinDel As Integer
        Dim IntPage As Integer
        Dim IntRet As Integer

        Dim StrSqlMain() As String
        Dim StrSqlSub() As String
        Dim StrSqlInsertMain As String
        Dim StrSqlInsertSub As String
        Dim StrSelect As String
        Dim StrFromTable As String
        Dim StrWhere As String
        Dim StrOrderBy As String

        Dim StrYYYY As String
        Dim StrMM As String
        Dim StrDD As String
        ' Two-digit closing days to match, filled from element 1. Element 0 is never read when the
        ' WHERE clause is built.
        Dim StrShimeDay() As String
        Dim StrTableName As String
        Dim StrWork As String
        Dim StrZeikomiNote As String
        Dim StrNaiShohizeiNm As String

        Dim WTransaction As OleDb.OleDbTransaction
        Dim WCommandMain As OleDb.OleDbCommand
        Dim WCommandSub As OleDb.OleDbCommand

        '初期処理
        StrYYYY = MjComStringProc.P_GetStringLeft(InStrTargetBillYYYYMMDD, 4)
        StrMM = MjComStringProc.P_GetStringMid(InStrTargetBillYYYYMMDD, 5, 2)
        StrDD = MjComStringProc.P_GetStringMid(InStrTargetBillYYYYMMDD, 7, 2)
        ' Stays 0 on every early exit and unless the inserts commit, so a 0 result covers both the
        ' no-data case and the failure case.
        IntRet = 0
        StrNaiShohizeiNm = "内消費税等"
        StrZeikomiNote = "※金額は税込金額です。"
        ReDim StrShimeDay(0)

        '----------------------------------------------------------------------------------
        '   請求締日の判定 月末の場合は月末日以降の締日と締日なしを対象とする
        If MjComStringProc.P_DateFormat2(MjComStringProc.P_GetDateFinishDay(StrYYYY & "/" & StrMM & "/01"), 201) = InStrTargetBillYYYYMMDD Then
            BlnWhereDateCloseLast = True
        ElseIf IsNumeric(StrDD) Then
            If (Int(StrDD) >= 1) And (Int(StrDD) <= 30) Then
                StrWork = StrDD
                BlnWhereDateCloseLast = False
                ReDim StrShimeDay(1)
                StrShimeDay(1) = StrWork
            Else
                BlnWhereDateCloseLast = True
            End If
        Else
            BlnWhereDateCloseLast = True
        End If

        If BlnWhereDateCloseLast Then
            ' For month-end, closing days run from the month's last day up to 31, so customers set
            ' to a day that a short month lacks are billed in this run. For example, February 2023
            ' yields 28, 29, 30 and 31 in elements 1 to 4.
            StrWork = MjComStringProc.P_GetDateYYYYMMLastDD(StrYYYY, StrMM)
            IntLoop = 0
            For Cnt = CInt(Int(StrWork)) To 31
                IntLoop = IntLoop + 1
                ReDim Preserve StrShimeDay(IntLoop)
                ' The "00" padding does not affect the SQL, because each value passes through Int
                ' when the WHERE clause is built.
                StrShimeDay(IntLoop) = MjComStringProc.P_NumFormatVB(Cnt, "00").ToString()
            Next
        End If

        StrTableName = InStrTargetTable
        ' Gets the detail line count per page for the paper type. A 0 result shows an error naming
        ' the type, and the function returns 0 without touching the database.
        IntLineMax = P_GetIkkatsuLineMax(InIntTypeMode, DblLineHeight)
        If IntLineMax = 0 Then
            ComMjMsgBox.S_MsgBox("用紙タイプエラー TYPE=" & InIntTypeMode & " P_MakeTmpRptIkkatusYYYYMMDDSaledNoneShimeDay", "S", 1)
        Else
            DatStartTime = Now
            ' Runs before the value rows are built, because those rows read ObjStrFurikomi1 to 5,
            ' the ObjStrJisha fields and ObjStrUserNmTopInfo.
            S_SetObjVariableJishaJoho()

            '----------------------------------------------------------------------------------
            '   SELECT 基本SQL 得意先レコード毎
            StrSelect = P_MakeTmpRptIkkatusSaledNoneSubMakeSqlSelect(StrTableName)

            ' The LEFT JOIN keeps aggregate rows that have no customer master. Because the WHERE
            ' clause tests TblMfCustomer.BillShimeDay, such rows pass only in the month-end case,
            ' through the Is Null branch.
            StrFromTable = "FROM " & StrTableName & " LEFT JOIN TblMfCustomer ON " & StrTableName & ".CustomerCd = TblMfCustomer.CustomerCd "

            '----------------------------------------------------------------------------------
            '   WHERE文
            StrWhere = " WHERE(" & StrTableName & ".DeleteFlg='0') "
            If BlnWhereDateCloseLast Then
                StrWhere &= " AND ("
                For Cnt = 1 To UBound(StrShimeDay)
                    ' For the February 2023 example the clause becomes (BillShimeDay=28) Or (=29)
                    ' Or (=30) Or (=31) Or Is Null Or =0, all inside one AND group after the
                    ' DeleteFlg test.
                    StrWhere = StrWhere & "(" & "TblMfCustomer" & ".BillShimeDay=" & Int(StrShimeDay(Cnt)) & ") Or "
                Next
                StrWhere &= " (TblMfCustomer.BillShimeDay Is Null) Or "
                StrWhere &= "(TblMfCustomer.BillShimeDay=0)"
                StrWhere &= ") "
            Else
                StrWhere = StrWhere & " AND (" & "TblMfCustomer" & ".BillShimeDay=" & Int(StrShimeDay(1)) & ") "
            End If

            'ORDER BY 制御
            StrOrderBy = " ORDER BY " & StrTableName & ".CustomerCd;"

            StrSelect = StrSelect & StrFromTable & StrWhere & StrOrderBy

            ' The query runs on PubCnDat, a different connection from PubCnectTemp1, which
            ' receives the inserts later.
            WCommand = New OleDb.OleDbCommand(StrSelect, ComMjOLE.PubCnDat)
            pReader = WCommand.ExecuteReader()

            ' Each array starts with one unused element, so that the first accepted customer lands
            ' at index 1 once CntMain is incremented.
            CntMain = 0
            ReDim StrIkkOrderNo(CntMain)
            ReDim StrIkkTopRight1(CntMain)
            ReDim StrIkkTopRight2(CntMain)
            ReDim IntIkkCustomerCd(CntMain)
            ReDim StrIkkCutomerName(CntMain)
            ReDim StrIkkCustomerKana(CntMain)
            ReDim StrIkkCutomerGroup(CntMain)
            ReDim StrIkkCutomerStaffName(CntMain)
            ReDim StrIkkCityCd(CntMain)
            ReDim StrIkkPostNo(CntMain)
            ReDim StrIkkAddress1(CntMain)
            ReDim StrIkkAddress2(CntMain)
            ReDim StrIkkAddress3(CntMain)
            ReDim StrIkkTelNoView(CntMain)
            ReDim StrIkkNotes(CntMain)
            ReDim StrIkkStaffName(CntMain)
            ReDim IntIkkStaffCd(CntMain)
            ReDim StrIkkHanbaiKbnNm(CntMain)
            ReDim StrIkkBillingCd(CntMain)
            ReDim StrIkkYobiMemo0(CntMain)
            ReDim StrIkkYobiMemo1(CntMain)
            ReDim StrIkkYobiMemo2(CntMain)
            ReDim StrIkkYobiMemo3(CntMain)
            ReDim StrIkkYobiMemo4(CntMain)
            ReDim StrIkkYobiMemo5(CntMain)
            ReDim StrIkkYobiMemo6(CntMain)
            ReDim StrIkkYobiMemo7(CntMain)
            ReDim StrIkkYobiMemo8(CntMain)
            ReDim StrIkkYobiMemo9(CntMain)
            ReDim DblIkkZenkai(CntMain)
            ReDim DblIkkNyukin(CntMain)
            ReDim DblIkkZan(CntMain)
            ReDim DblIkkUri(CntMain)
            ReDim DblIkkSeikyu(CntMain)
            ReDim DblIkkTax(CntMain)

            CntSub = 0
            ReDim StrSubOrderNo(CntSub)
            ReDim IntSubIndex(CntSub)
            ReDim IntSubBlcNoSub(CntSub)
            ReDim IntSubShohinIdKey(CntSub)
            ReDim StrSubGrp1(CntSub)
            ReDim StrSubGrp2(CntSub)
            ReDim StrSubGrp3(CntSub)
            ReDim StrSubGrp4(CntSub)
            ReDim StrSubHinmei(CntSub)
            ReDim StrSubPrice(CntSub)
            ReDim StrSubSuryo(CntSub)
            ReDim StrSubUnit(CntSub)
            ReDim StrSubBuhinMoney(CntSub)
            ReDim StrSubGijutsuMoney(CntSub)
            ReDim StrSubShohiyoMoney(CntSub)
            ReDim DblSubKazeiMoney(CntSub)
            ReDim DblSubNebiki(CntSub)
            ReDim DblSubHiKazeiMoney(CntSub)
            ReDim DblSubKazeiTax(CntSub)
            ReDim StrSubTaxKbn(CntSub)
            ReDim DblSubTaxRitsu(CntSub)
            ReDim DblSubSeikyuMem(CntSub)
            ReDim DblSubNyukinMem(CntSub)
            ReDim StrSubDateSaled(CntSub)

            IntKeepNoOrder = 0
            CntNyukinAdd = 0
            ' The output arrays are reset here, so callers receive only the entries collected in
            ' this call. They are 1-based, with element 0 empty.
            ReDim OutStrNyukinAddTableIndex(CntNyukinAdd)
            CntNyukinDel = 0
            ReDim OutStrNyukinDelTableIndex(CntNyukinDel)

            ' Each aggregate row is one customer. A row is dropped when that customer is already
            ' in the temp table, or when both the billed amount and the deposit are zero.
            Do While pReader.Read()
                If pReader.HasRows Then

                    '----------------------------------------------------------------------------------
                    '   作成済の得意先は対象外
                    IntChkTypePrint = ComMjOLE.P_GetRecCountTemp1("TmpRptHANA4WPMain", "WHERE(OrderNo=" & pReader("CustomerCd").ToString & ") ")

                    If IntChkTypePrint = 0 Then
                        ReDim StrNyukinAddTable(0)
                        ReDim IntNyukinAddIndex(0)
                        ReDim StrNyukinDelTable(0)
                        ReDim IntNyukinDelIndex(0)

                        ' Returns the customer's deposit total for the period given by year,
                        ' month, day and the deposit date, and fills the four arrays with the
                        ' deposit-table rows to update and to remove. It runs before the zero
                        ' test, so its arrays are discarded when the customer is then skipped.
                        DblNyukinGaku = MjComTranslator.P_GetTransDtUrikakeNyukinSumOutIndexShimeDay( _
                                                        pReader("CustomerCd").ToString, StrYYYY, StrMM, StrDD, _
                                                        InStrNyukinYYYYMMDD, _
                                                        StrNyukinAddTable, IntNyukinAddIndex, _
                                                        StrNyukinDelTable, IntNyukinDelIndex)

                        If IsNumeric(pReader("KonkaiSeikyuKin").ToString) Then
                            DblKonkaiSeikyuKin = CDbl(pReader("KonkaiSeikyuKin").ToString)
                        Else
                            DblKonkaiSeikyuKin = 0
                        End If

                        '今回請求額・入金額ともに0の得意先は対象外
                        If DblKonkaiSeikyuKin = 0 And DblNyukinGaku = 0 Then
                            Continue Do
                        End If

                        '入金Td更新テーブル
                        If UBound(StrNyukinAddTable) > 0 Then
                            ' Each entry has the form CustomerCd, Tab, table name, Tab, index. For
                            ' example, customer 123 with index 4 gives "123", Tab, the table name,
                            ' Tab, "4". Entries from all customers accumulate in the one output
                            ' array.
                            For Cnt = 1 To UBound(StrNyukinAddTable)
                                CntNyukinAdd = CntNyukinAdd + 1
                                ReDim Preserve OutStrNyukinAddTableIndex(CntNyukinAdd)
                                OutStrNyukinAddTableIndex(CntNyukinAdd) = pReader("CustomerCd").ToString & vbTab & StrNyukinAddTable(Cnt) & vbTab & IntNyukinAddIndex(Cnt)
                            Next
                        End If

                        '入金Tdから削除するテーブル
                        If UBound(StrNyukinDelTable) > 0 Then
                            ' Built in the same three-part tab-separated form as the update list.
                            ' Counting continues from the previous customers, so later customers'
                            ' entries follow earlier ones.
                            For Cnt = 1 To UBound(StrNyukinDelTable)
                                CntNyukinDel = CntNyukinDel + 1
                                ReDim Preserve OutStrNyukinDelTableIndex(CntNyukinDel)
                                OutStrNyukinDelTableIndex(CntNyukinDel) = pReader("CustomerCd").ToString & vbTab & StrNyukinDelTable(Cnt) & vbTab & IntNyukinDelIndex(Cnt)
                            Next
                        End If

                        '-----------------------------------------------------------------------
                        '   Main用 得意先レコード
                        CntMain = CntMain + 1
                        ReDim Preserve StrIkkOrderNo(CntMain)
                        ReDim Preserve StrIkkTopRight1(CntMain)
                        ReDim Preserve StrIkkTopRight2(CntMain)
                        ReDim Preserve IntIkkCustomerCd(CntMain)
                        ReDim Preserve StrIkkCutomerName(CntMain)
                        ReDim Preserve StrIkkCustomerKana(CntMain)
                        ReDim Preserve StrIkkCutomerGroup(CntMain)
                        ReDim Preserve StrIkkCutomerStaffName(CntMain)
                        ReDim Preserve StrIkkCityCd(CntMain)
                        ReDim Preserve StrIkkPostNo(CntMain)
                        ReDim Preserve StrIkkAddress1(CntMain)
                        ReDim Preserve StrIkkAddress2(CntMain)
                        ReDim Preserve StrIkkAddress3(CntMain)
                        ReDim Preserve StrIkkTelNoView(CntMain)
                        ReDim Preserve StrIkkNotes(CntMain)
                        ReDim Preserve StrIkkStaffName(CntMain)
                        ReDim Preserve IntIkkStaffCd(CntMain)
                        ReDim Preserve StrIkkHanbaiKbnNm(CntMain)
                        ReDim Preserve StrIkkBillingCd(CntMain)
                        ReDim Preserve StrIkkYobiMemo0(CntMain)
                        ReDim Preserve StrIkkYobiMemo1(CntMain)
                        ReDim Preserve StrIkkYobiMemo2(CntMain)
                        ReDim Preserve StrIkkYobiMemo3(CntMain)
                        ReDim Preserve StrIkkYobiMemo4(CntMain)
                        ReDim Preserve StrIkkYobiMemo5(CntMain)
                        ReDim Preserve StrIkkYobiMemo6(CntMain)
                        ReDim Preserve StrIkkYobiMemo7(CntMain)
                        ReDim Preserve StrIkkYobiMemo8(CntMain)
                        ReDim Preserve StrIkkYobiMemo9(CntMain)
                        ReDim Preserve DblIkkZenkai(CntMain)
                        ReDim Preserve DblIkkNyukin(CntMain)
                        ReDim Preserve DblIkkZan(CntMain)
                        ReDim Preserve DblIkkUri(CntMain)
                        ReDim Preserve DblIkkSeikyu(CntMain)
                        ReDim Preserve DblIkkTax(CntMain)

                        ' Previous balance is the billed amount, remainder is previous minus
                        ' deposit, and sales and tax are 0, so the invoice total equals the
                        ' remainder. For example, 50,000 billed and 20,000 deposited give a
                        ' remainder and total of 30,000.
                        DblIkkZenkai(CntMain) = DblKonkaiSeikyuKin
                        DblIkkNyukin(CntMain) = DblNyukinGaku
                        DblIkkZan(CntMain) = DblIkkZenkai(CntMain) - DblIkkNyukin(CntMain)
                        DblIkkUri(CntMain) = 0
                        DblIkkSeikyu(CntMain) = DblIkkZan(CntMain) + DblIkkUri(CntMain)
                        DblIkkTax(CntMain) = 0

                        ' OrderNo and BillingCd both carry the customer code. OrderNo is the key
                        ' that the existence check above and the Sub rows use.
                        StrIkkOrderNo(CntMain) = pReader("CustomerCd").ToString
                        StrIkkBillingCd(CntMain) = pReader("CustomerCd").ToString
                        ' CustomerCd must be numeric here, because CInt raises an exception for
                        ' text that cannot be converted.
                        IntIkkCustomerCd(CntMain) = CInt(Trim(pReader("CustomerCd").ToString & Space(1)))

                        StrTopRightWork = ""
                        ' StrTopRightWork is cleared first, and whatever it holds after the call
                        ' is stored in YobiMemo0. TopRight1 is the function's return value, and
                        ' TopRight2 is passed as the array element itself.
                        StrIkkTopRight1(CntMain) = P_TopRightMake(InIntDateMode, StrIkkBillingCd(CntMain), StrYYYY, StrMM, "", InIntTypeMode, "", StrTopRightWork, StrIkkTopRight2(CntMain))
                        StrIkkYobiMemo0(CntMain) = StrTopRightWork

                        ' Trim(x & Space(1)) turns each reader value into a trimmed string, so a
                        ' DBNull field becomes an empty string rather than Nothing.
                        StrIkkCutomerName(CntMain) = Trim(pReader("CutomerName").ToString & Space(1))
                        StrIkkCutomerGroup(CntMain) = Trim(pReader("CustomerGroupName").ToString & Space(1))
                        StrIkkCutomerStaffName(CntMain) = Trim(pReader("CustomerStaffName").ToString & Space(1))
                        StrKbnCustomer = Trim(pReader("KbnCustomer").ToString & Space(1))
                        StrIkkCustomerKana(CntMain) = Trim(pReader("CustomerKana").ToString & Space(1))
                        StrIkkCityCd(CntMain) = Trim(pReader("CityCd").ToString & Space(1))
                        StrIkkPostNo(CntMain) = Trim(pReader("PostNo").ToString & Space(1))
                        ' The prefecture and city names from the reader are only defaults. The
                        ' city-code lookup below can replace them.
                        StrPrefName = Trim(pReader("PrefName").ToString & Space(1))
                        StrCityName = Trim(pReader("CityName").ToString & Space(1))

                        '市区町村コードから都道府県名・市区町村名を取得
                        StrWork = MjComTranslator.P_GetTransCity(pReader("CityCd").ToString, 1)
                        If Trim(StrWork & Space(1)) <> "" Then
                            StrCityWork = StrWork.Split(ControlChars.Tab)
                            If UBound(StrCityWork) >= 1 Then
                                StrPrefName = StrCityWork(0)
                                StrCityName = StrCityWork(1)
                            End If
                        End If

                        StrChoikiName = Trim(pReader("ChoikiName").ToString & Space(1))
                        StrBanchi = Trim(pReader("Banchi").ToString & Space(1))
                        StrBuillName = Trim(pReader("BuillName").ToString & Space(1))
                        StrRoomNo = Trim(pReader("RoomNo").ToString & Space(1))

                        '------------------------------------------------------------------------------
                        '   宛名の敬称
                        If Trim(StrIkkCutomerGroup(CntMain) & Space(1)) = "" Then
                            If Trim(StrIkkCutomerStaffName(CntMain) & Space(1)) = "" Then
                                If StrKbnCustomer <> "1" Then
                                    StrIkkCutomerName(CntMain) = Trim(StrIkkCutomerName(CntMain) & Space(1)) & " 御中"
                                Else
                                    StrIkkCutomerName(CntMain) = Trim(StrIkkCutomerName(CntMain) & Space(1)) & " 様"
                                End If
                            Else
                                StrIkkCutomerName(CntMain) = Trim(StrIkkCutomerName(CntMain) & Space(1))
                            End If
                        Else
                            StrIkkCutomerName(CntMain) = Trim(StrIkkCutomerName(CntMain) & Space(1))
                        End If

                        ' A group name gets " 御中" only when no staff name is present. With a staff
                        ' name, the honorific moves to the staff line instead.
                        If Trim(StrIkkCutomerGroup(CntMain) & Space(1)) <> "" Then
                            If Trim(StrIkkCutomerStaffName(CntMain) & Space(1)) = "" Then
                                StrIkkCutomerGroup(CntMain) = Trim(StrIkkCutomerGroup(CntMain) & Space(1)) & " 御中"
                            Else
                                StrIkkCutomerGroup(CntMain) = Trim(StrIkkCutomerGroup(CntMain) & Space(1))
                            End If
                        Else
                            StrIkkCutomerGroup(CntMain) = ""
                        End If

                        ' Any non-blank staff name gets " 様". For example, group and staff both
                        ' filled print the name and group plain, with the staff name ending in "
                        ' 様".
                        If Trim(StrIkkCutomerStaffName(CntMain) & Space(1)) <> "" Then
                            StrIkkCutomerStaffName(CntMain) = Trim(StrIkkCutomerStaffName(CntMain) & Space(1)) & " 様"
                        End If

                        '------------------------------------------------------------------------------
                        '   郵便番号・住所
                        StrIkkPostNo(CntMain) = "〒" & MjComStringProc.P_GetPostNoFormat(StrIkkPostNo(CntMain))

                        StrWork = Trim(StrPrefName & Space(1)) & Trim(StrCityName & Space(1)) & Trim(StrChoikiName & Space(1)) & Trim(StrBanchi & Space(1))
                        If StrWork.Length <= 24 Then
                            StrIkkAddress1(CntMain) = StrWork
                            StrIkkAddress2(CntMain) = Trim(StrBuillName & Space(1)) & Trim(StrRoomNo & Space(1))
                            StrIkkAddress3(CntMain) = ""
                        Else
                            StrWork = Trim(StrPrefName & Space(1)) & Trim(StrCityName & Space(1)) & Trim(StrChoikiName & Space(1))
                            If StrWork.Length <= 24 Then
                                StrIkkAddress1(CntMain) = StrWork
                                ' The banchi is right-aligned: 24 full-width spaces are prepended
                                ' and the rightmost 23 characters kept. A 5-character banchi is
                                ' therefore preceded by 18 spaces, and a banchi longer than 23
                                ' characters is cut from the left.
                                StrIkkAddress2(CntMain) = MjComStringProc.P_GetStringRight(StrConv(Space(24), VbStrConv.Wide) & Trim(StrBanchi & Space(1)), 23)
                                StrIkkAddress3(CntMain) = Trim(StrBuillName & Space(1)) & Trim(StrRoomNo & Space(1))
                            Else
                                StrIkkAddress1(CntMain) = Trim(StrPrefName & Space(1)) & Trim(StrCityName & Space(1))
                                StrIkkAddress2(CntMain) = Trim(StrChoikiName & Space(1)) & Trim(StrBanchi & Space(1))
                                StrIkkAddress3(CntMain) = Trim(StrBuillName & Space(1)) & Trim(StrRoomNo & Space(1))
                            End If
                        End If

                        ' There is no sales slip behind these invoices, so notes, staff and
                        ' sales-category fields are blank and the staff code is 0.
                        StrIkkNotes(CntMain) = ""
                        StrIkkStaffName(CntMain) = ""
                        IntIkkStaffCd(CntMain) = 0
                        StrIkkHanbaiKbnNm(CntMain) = ""

                        '-----------------------------------------------------------------------
                        '   Sub用 繰越額明細
                        CntSub = CntSub + 1
                        ReDim Preserve StrSubOrderNo(CntSub)
                        ReDim Preserve IntSubIndex(CntSub)
                        ReDim Preserve IntSubBlcNoSub(CntSub)
                        ReDim Preserve IntSubShohinIdKey(CntSub)
                        ReDim Preserve StrSubGrp1(CntSub)
                        ReDim Preserve StrSubGrp2(CntSub)
                        ReDim Preserve StrSubGrp3(CntSub)
                        ReDim Preserve StrSubGrp4(CntSub)
                        ReDim Preserve StrSubHinmei(CntSub)
                        ReDim Preserve StrSubPrice(CntSub)
                        ReDim Preserve StrSubSuryo(CntSub)
                        ReDim Preserve StrSubUnit(CntSub)
                        ReDim Preserve StrSubBuhinMoney(CntSub)
                        ReDim Preserve StrSubGijutsuMoney(CntSub)
                        ReDim Preserve StrSubShohiyoMoney(CntSub)
                        ReDim Preserve DblSubKazeiMoney(CntSub)
                        ReDim Preserve DblSubNebiki(CntSub)
                        ReDim Preserve DblSubHiKazeiMoney(CntSub)
                        ReDim Preserve DblSubKazeiTax(CntSub)
                        ReDim Preserve StrSubTaxKbn(CntSub)
                        ReDim Preserve DblSubTaxRitsu(CntSub)
                        ReDim Preserve DblSubSeikyuMem(CntSub)
                        ReDim Preserve DblSubNyukinMem(CntSub)
                        ReDim Preserve StrSubDateSaled(CntSub)

                        StrSubOrderNo(CntSub) = pReader("CustomerCd").ToString
                        IntSubShohinIdKey(CntSub) = 0
                        StrSubDateSaled(CntSub) = ""
                        ' The detail index is the running count across all customers, not a
                        ' per-customer number.
                        IntSubIndex(CntSub) = CntSub
                        IntSubBlcNoSub(CntSub) = 1
                        DblSubKazeiMoney(CntSub) = 0
                        DblSubHiKazeiMoney(CntSub) = 0
                        DblSubNebiki(CntSub) = 0
                        DblSubKazeiTax(CntSub) = 0
                        DblSubSeikyuMem(CntSub) = DblIkkZan(CntMain)
                        DblSubTax = 0
                        DblSubTaxRitsu(CntSub) = 0
                        StrSubTaxKbn(CntSub) = ""
                        StrSubHinmei(CntSub) = "繰越額　※　今回のお買い上げはございません。　※"
                        ' The amount is shown as text with thousands separators, and the quantity
                        ' is fixed at "1 式", because the line stands for the whole balance.
                        StrSubPrice(CntSub) = MjComStringProc.P_NumFormatVB(DblSubSeikyuMem(CntSub), "#,###")
                        StrSubSuryo(CntSub) = "1 式"
                    End If
                End If
            Loop

            ' The reader and command are released before the temp database is opened and written.
            pReader.Close()
            WCommand.Dispose()

            ' Nothing is opened or inserted when no customer qualified. The function then returns
            ' 0, and the output arrays keep only their empty element 0.
            If CntMain <> 0 Then
                '----------------------------------------------------------------------------------
                '   TEMP1 オープン
                If Not ComMjOLE.PubBlnOpenModeTemp1 Then
                    BlnCloseReOpenMode = True
                    If Not ComMjOLE.P_JetMdbOpenTempMdb1() Then
                        ComMjMsgBox.S_MsgBox("データベースオープンエラー TEMP1" & vbCrLf & ComMjVariable.PubStrTmpFullName1, "S", 1)
                        My.Forms.ComFrmGetStringWIdth.Close()
                        Return IntRet
                    End If
                End If

                '----------------------------------------------------------------------------------
                '   TmpRptHANA4WPMain INSERT
                StrSqlInsertMain = "INSERT INTO TmpRptHANA4WPMain"
                ' The column order must match the values built for each customer below. There are
                ' 71 columns, including eleven vehicle columns that this invoice leaves empty.
                StrSqlInsertMain &= " ("
                StrSqlInsertMain &= "OrderNo, "
                StrSqlInsertMain &= "TopRight1, "
                StrSqlInsertMain &= "TopRight2, "
                StrSqlInsertMain &= "CarNameCarKindNm, "
                StrSqlInsertMain &= "GradeType, "
                StrSqlInsertMain &= "Katashiki, "
                StrSqlInsertMain &= "TorokuNo, "
                StrSqlInsertMain &= "ShadaiBango, "
                StrSqlInsertMain &= "SokoKyori, "
                StrSqlInsertMain &= "KatashikiRuibetsuNo, "
                StrSqlInsertMain &= "ShonenTorokuGEEMM, "
                StrSqlInsertMain &= "DateShaken, "
                StrSqlInsertMain &= "GendokiKatashiki, "
                StrSqlInsertMain &= "DateToroku, "
                StrSqlInsertMain &= "CustomerCd, "
                StrSqlInsertMain &= "CutomerName, "
                StrSqlInsertMain &= "CustomerKana, "
                StrSqlInsertMain &= "CustomerGroupName, "
                StrSqlInsertMain &= "CustomerStaffName, "
                StrSqlInsertMain &= "CutomerCityCd, "
                StrSqlInsertMain &= "CutomerPostNo, "
                StrSqlInsertMain &= "CutomerAddress1, "
                StrSqlInsertMain &= "CutomerAddress2, "
                StrSqlInsertMain &= "CutomerAddress3, "
                StrSqlInsertMain &= "CutomerTelNoView, "
                StrSqlInsertMain &= "CodeView, "
                StrSqlInsertMain &= "CustomerCarId, "
                StrSqlInsertMain &= "Notes, "
                StrSqlInsertMain &= "StaffName, "
                StrSqlInsertMain &= "StaffCd, "
                StrSqlInsertMain &= "BuhinMoneyTotal, "
                StrSqlInsertMain &= "GijutsuMoneyTotal, "
                StrSqlInsertMain &= "ShohiyoMoneyTotal, "
                StrSqlInsertMain &= "TaxInfo, "
                StrSqlInsertMain &= "KazeiTotal, "
                StrSqlInsertMain &= "HikazeiTotal, "
                StrSqlInsertMain &= "ShohizeiMoney, "
                StrSqlInsertMain &= "TotalMoney, "
                StrSqlInsertMain &= "Furikomi1, "
                StrSqlInsertMain &= "Furikomi2, "
                StrSqlInsertMain &= "Furikomi3, "
                StrSqlInsertMain &= "Furikomi4, "
                StrSqlInsertMain &= "Furikomi5, "
                StrSqlInsertMain &= "JishaNm1, "
                StrSqlInsertMain &= "JishaNm2, "
                StrSqlInsertMain &= "JishaPostNo, "
                StrSqlInsertMain &= "JishaAdress1, "
                StrSqlInsertMain &= "JishaAdress2, "
                StrSqlInsertMain &= "JishaAdress3, "
                StrSqlInsertMain &= "JishaTelFax, "
                StrSqlInsertMain &= "UserNmTopInfo, "
                StrSqlInsertMain &= "HanbaiKbnNm, "
                StrSqlInsertMain &= "BillingCd, "
                StrSqlInsertMain &= "YobiMemo0, "
                StrSqlInsertMain &= "YobiMemo1, "
                StrSqlInsertMain &= "YobiMemo2, "
                StrSqlInsertMain &= "YobiMemo3, "
                StrSqlInsertMain &= "YobiMemo4, "
                StrSqlInsertMain &= "YobiMemo5, "
                StrSqlInsertMain &= "YobiMemo6, "
                StrSqlInsertMain &= "YobiMemo7, "
                StrSqlInsertMain &= "YobiMemo8, "
                StrSqlInsertMain &= "YobiMemo9, "
                StrSqlInsertMain &= "IkkatsuZenkai, "
                StrSqlInsertMain &= "IkkatsuNyukin, "
                StrSqlInsertMain &= "IkkatsuZan, "
                StrSqlInsertMain &= "IkkatsuUri, "
                StrSqlInsertMain &= "IkkatsuSeikyu, "
                StrSqlInsertMain &= "TaxRitsu, "
                StrSqlInsertMain &= "TaxKbn, "
                StrSqlInsertMain &= "TaxHasuShori) "
                StrSqlInsertMain &= "values ("

                '----------------------------------------------------------------------------------
                '   TmpRptHANA4WPSub INSERT
                StrSqlInsertSub = "INSERT INTO TmpRptHANA4WPSub"
                StrSqlInsertSub &= " ("
                ' There are 27 columns, matched one for one by the values built in the paging pass
                ' and by the default rows from P_SetMemberDataDefault.
                StrSqlInsertSub &= "OrderNo, "
                StrSqlInsertSub &= "BlcNo, "
                StrSqlInsertSub &= "BlcNoSub, "
                StrSqlInsertSub &= "MfShohinIdKey, "
                StrSqlInsertSub &= "Grp1, "
                StrSqlInsertSub &= "Grp2, "
                StrSqlInsertSub &= "Grp3, "
                StrSqlInsertSub &= "Grp4, "
                StrSqlInsertSub &= "HINMEI, "
                StrSqlInsertSub &= "PRICE, "
                StrSqlInsertSub &= "Suryo, "
                StrSqlInsertSub &= "Unit, "
                StrSqlInsertSub &= "BuhinMoney, "
                StrSqlInsertSub &= "GijutsuMoney, "
                StrSqlInsertSub &= "ShohiyoMoney, "
                StrSqlInsertSub &= "Tax, "
                StrSqlInsertSub &= "Pages, "
                StrSqlInsertSub &= "MaxPages, "
                StrSqlInsertSub &= "IkkatsuKazeiMoney, "
                StrSqlInsertSub &= "IkkatsuNebiki, "
                StrSqlInsertSub &= "IkkatsuHiKazeiMoney, "
                StrSqlInsertSub &= "IkkatsuKazeiTax, "
                StrSqlInsertSub &= "IkkatsuTaxKbn, "
                StrSqlInsertSub &= "IkkatsuTaxRitsu, "
                StrSqlInsertSub &= "IkkatsuSeikyuMem, "
                StrSqlInsertSub &= "IkkatsuNyukinMem, "
                StrSqlInsertSub &= "DateSaled) "
                StrSqlInsertSub &= "values ("

                '----------------------------------------------------------------------------------
                '   Main VALUES
                ReDim StrSqlMain(0)
                ' Each string is the values list for one customer, in the same order as the 71
                ' columns. Text goes through P_GetForDbSetString before being quoted, vehicle
                ' fields are empty strings, and the four money-total columns are the text '0'.
                For Cnt = 1 To UBound(StrIkkOrderNo)
                    ReDim Preserve StrSqlMain(Cnt)
                    StrSqlMain(Cnt) = StrIkkOrderNo(Cnt) & ", "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'" & MjComStringProc.P_GetForDbSetString(StrIkkTopRight1(Cnt)) & "', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'" & MjComStringProc.P_GetForDbSetString(StrIkkTopRight2(Cnt)) & "', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & IntIkkCustomerCd(Cnt) & ", "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'" & MjComStringProc.P_GetForDbSetString(StrIkkCutomerName(Cnt)) & "', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'" & MjComStringProc.P_GetForDbSetString(StrIkkCustomerKana(Cnt)) & "', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'" & MjComStringProc.P_GetForDbSetString(StrIkkCutomerGroup(Cnt)) & "', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'" & MjComStringProc.P_GetForDbSetString(StrIkkCutomerStaffName(Cnt)) & "', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'" & MjComStringProc.P_GetForDbSetString(StrIkkCityCd(Cnt)) & "', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'" & MjComStringProc.P_GetForDbSetString(StrIkkPostNo(Cnt)) & "', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'" & MjComStringProc.P_GetForDbSetString(StrIkkAddress1(Cnt)) & "', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'" & MjComStringProc.P_GetForDbSetString(StrIkkAddress2(Cnt)) & "', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'" & MjComStringProc.P_GetForDbSetString(StrIkkAddress3(Cnt)) & "', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'" & MjComStringProc.P_GetForDbSetString(StrIkkTelNoView(Cnt)) & "', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "0, "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'" & MjComStringProc.P_GetForDbSetString(StrIkkNotes(Cnt)) & "', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'" & MjComStringProc.P_GetForDbSetString(StrIkkStaffName(Cnt)) & "', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "" & IntIkkStaffCd(Cnt) & ", "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'0', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'0', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'0', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'0', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'" & MjComStringProc.P_GetForDbSetString(ObjStrFurikomi1) & "', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'" & MjComStringProc.P_GetForDbSetString(ObjStrFurikomi2) & "', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'" & MjComStringProc.P_GetForDbSetString(ObjStrFurikomi3) & "', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'" & MjComStringProc.P_GetForDbSetString(ObjStrFurikomi4) & "', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'" & MjComStringProc.P_GetForDbSetString(ObjStrFurikomi5) & "', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'" & MjComStringProc.P_GetForDbSetString(ObjStrJishaNm1) & "', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'" & MjComStringProc.P_GetForDbSetString(ObjStrJishaNm2) & "', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'" & MjComStringProc.P_GetForDbSetString(ObjStrJishaPostNo) & "', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'" & MjComStringProc.P_GetForDbSetString(ObjStrJishaAdress1) & "', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'" & MjComStringProc.P_GetForDbSetString(ObjStrJishaAdress2) & "', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'" & MjComStringProc.P_GetForDbSetString(ObjStrJishaAdress3) & "', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'" & MjComStringProc.P_GetForDbSetString(ObjStrJishaTelFax) & "', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'" & MjComStringProc.P_GetForDbSetString(ObjStrUserNmTopInfo) & "', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'" & MjComStringProc.P_GetForDbSetString(StrIkkHanbaiKbnNm(Cnt)) & "', "
                    ' BillingCd is written unquoted when it is numeric, and as 0 otherwise.
                    If IsNumeric(StrIkkBillingCd(Cnt)) Then
                        StrSqlMain(Cnt) = StrSqlMain(Cnt) & "" & StrIkkBillingCd(Cnt) & ", "
                    Else
                        StrSqlMain(Cnt) = StrSqlMain(Cnt) & "0, "
                    End If
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'" & MjComStringProc.P_GetForDbSetString(StrIkkYobiMemo0(Cnt)) & "', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'" & MjComStringProc.P_GetForDbSetString(StrIkkYobiMemo1(Cnt)) & "', "
                    ' YobiMemo2 is prefixed with the run settings in the form
                    ' <YYYYMMDD-DateMode-TypeMode-TypeMode-PrintMode>. For example, 20240131, date
                    ' mode 1, type 2 and print mode P give "<20240131-1-2-2-P>" ahead of the memo.
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'<" & MjComStringProc.P_GetForDbSetString(StrYYYY) & MjComStringProc.P_GetForDbSetString(StrMM) & MjComStringProc.P_GetForDbSetString(StrDD) & "-" & InIntDateMode & "-" & InIntTypeMode & "-" & InIntTypeMode & "-" & MjComStringProc.P_GetForDbSetString(InStrPrintMode) & ">" & MjComStringProc.P_GetForDbSetString(StrIkkYobiMemo2(Cnt)) & "', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'" & MjComStringProc.P_GetForDbSetString(StrIkkYobiMemo3(Cnt)) & "', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'" & MjComStringProc.P_GetForDbSetString(StrIkkYobiMemo4(Cnt)) & "', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'" & MjComStringProc.P_GetForDbSetString(StrIkkYobiMemo5(Cnt)) & "', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'" & MjComStringProc.P_GetForDbSetString(StrIkkYobiMemo6(Cnt)) & "', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'" & MjComStringProc.P_GetForDbSetString(StrIkkYobiMemo7(Cnt)) & "', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'" & MjComStringProc.P_GetForDbSetString(StrIkkYobiMemo8(Cnt)) & "', "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "'" & MjComStringProc.P_GetForDbSetString(StrIkkYobiMemo9(Cnt)) & "', "
                    ' The doubles are concatenated in their default string form. The last three
                    ' columns, TaxRitsu, TaxKbn and TaxHasuShori, are 0.
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "" & DblIkkZenkai(Cnt) & ", "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "" & DblIkkNyukin(Cnt) & ", "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "" & DblIkkZan(Cnt) & ", "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "" & DblIkkUri(Cnt) & ", "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "" & DblIkkSeikyu(Cnt) & ", "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "0, "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "0, "
                    StrSqlMain(Cnt) = StrSqlMain(Cnt) & "0) "
                Next

                '----------------------------------------------------------------------------------
                '   Sub VALUES 得意先毎に最大行数まで空行で埋める
                IntSubSqlCount = 0
                ReDim StrSqlSub(IntSubSqlCount)
                IntSubCount = 0
                IntPage = 1
                IntLineNo = 0
                CntMain = 1
                IntKeepNoOrder = 0
                For Cnt = 1 To UBound(StrSubOrderNo)
                    IntSubSqlCount = IntSubSqlCount + 1
                    ReDim Preserve StrSqlSub(IntSubSqlCount)
                    IntSubCount = IntSubCount + 1
                    ' The first detail row sets the starting customer, so no padding is emitted
                    ' before the first customer.
                    If IntSubCount = 1 Then
                        IntKeepNoOrder = CInt(StrSubOrderNo(Cnt))
                    End If

                    ' On a customer change, the slot already reserved at the top of this iteration
                    ' receives the first filler row, and each filler reserves the next slot. The
                    ' new customer's real row therefore lands in the slot that is left over. The
                    ' page and line counters then restart for the new customer.
                    If IntKeepNoOrder <> CDbl(StrSubOrderNo(Cnt)) Then
                        If IntLineNo < IntLineMax Then
                            For IntLoop = IntLineNo + 1 To IntLineMax
                                IntLineNo = IntLineNo + 1
                                StrSqlSub(IntSubSqlCount) = P_SetMemberDataDefault(IntKeepNoOrder.ToString(), CStr(IntLineNo), "0", IntPage, 1)
                                IntSubSqlCount = IntSubSqlCount + 1
                                ReDim Preserve StrSqlSub(IntSubSqlCount)
                            Next
                        End If
                        IntPage = 1
                        IntLineNo = 0
                        IntKeepNoOrder = CInt(StrSubOrderNo(Cnt))
                        CntMain = CntMain + 1
                    End If

                    IntLineNo = IntLineNo + 1
                    If IntLineNo > IntLineMax Then
                        IntPage = IntPage + 1
                        IntLineNo = 1
                    End If

                    StrSqlSub(IntSubSqlCount) = ""
                    StrSqlSub(IntSubSqlCount) = StrSqlSub(IntSubSqlCount) & StrSubOrderNo(Cnt) & ", "
                    ' BlcNo receives the line number within the page and Pages receives the page
                    ' number, while MaxPages is fixed at 1.
                    StrSqlSub(IntSubSqlCount) = StrSqlSub(IntSubSqlCount) & IntLineNo & ", "
                    StrSqlSub(IntSubSqlCount) = StrSqlSub(IntSubSqlCount) & IntSubBlcNoSub(Cnt) & ", "
                    StrSqlSub(IntSubSqlCount) = StrSqlSub(IntSubSqlCount) & IntSubShohinIdKey(Cnt) & ", "
                    StrSqlSub(IntSubSqlCount) = StrSqlSub(IntSubSqlCount) & "'" & StrSubGrp1(Cnt) & "', "
                    StrSqlSub(IntSubSqlCount) = StrSqlSub(IntSubSqlCount) & "'" & StrSubGrp2(Cnt) & "', "
                    StrSqlSub(IntSubSqlCount) = StrSqlSub(IntSubSqlCount) & "'" & StrSubGrp3(Cnt) & "', "
                    StrSqlSub(IntSubSqlCount) = StrSqlSub(IntSubSqlCount) & "'" & StrSubGrp4(Cnt) & "', "
                    StrSqlSub(IntSubSqlCount) = StrSqlSub(IntSubSqlCount) & "'" & MjComStringProc.P_GetForDbSetString(StrSubHinmei(Cnt)) & "', "
                    StrSqlSub(IntSubSqlCount) = StrSqlSub(IntSubSqlCount) & "'" & StrSubPrice(Cnt) & "', "
                    StrSqlSub(IntSubSqlCount) = StrSqlSub(IntSubSqlCount) & "'" & StrSubSuryo(Cnt) & "', "
                    StrSqlSub(IntSubSqlCount) = StrSqlSub(IntSubSqlCount) & "'" & StrSubUnit(Cnt) & "', "
                    StrSqlSub(IntSubSqlCount) = StrSqlSub(IntSubSqlCount) & "'" & StrSubBuhinMoney(Cnt) & "', "
                    StrSqlSub(IntSubSqlCount) = StrSqlSub(IntSubSqlCount) & "'" & StrSubGijutsuMoney(Cnt) & "', "
                    StrSqlSub(IntSubSqlCount) = StrSqlSub(IntSubSqlCount) & "'" & StrSubShohiyoMoney(Cnt) & "', "
                    StrSqlSub(IntSubSqlCount) = StrSqlSub(IntSubSqlCount) & "'', "
                    StrSqlSub(IntSubSqlCount) = StrSqlSub(IntSubSqlCount) & IntPage & ", "
                    StrSqlSub(IntSubSqlCount) = StrSqlSub(IntSubSqlCount) & "1, "
                    StrSqlSub(IntSubSqlCount) = StrSqlSub(IntSubSqlCount) & "" & DblSubKazeiMoney(Cnt) & ", "
                    StrSqlSub(IntSubSqlCount) = StrSqlSub(IntSubSqlCount) & "" & DblSubNebiki(Cnt) & ", "
                    StrSqlSub(IntSubSqlCount) = StrSqlSub(IntSubSqlCount) & "" & DblSubHiKazeiMoney(Cnt) & ", "
                    StrSqlSub(IntSubSqlCount) = StrSqlSub(IntSubSqlCount) & "" & DblSubKazeiTax(Cnt) & ", "
                    StrSqlSub(IntSubSqlCount) = StrSqlSub(IntSubSqlCount) & "'" & StrSubTaxKbn(Cnt) & "', "
                    StrSqlSub(IntSubSqlCount) = StrSqlSub(IntSubSqlCount) & "" & DblSubTaxRitsu(Cnt) & ", "
                    StrSqlSub(IntSubSqlCount) = StrSqlSub(IntSubSqlCount) & "" & DblSubSeikyuMem(Cnt) & ", "
                    StrSqlSub(IntSubSqlCount) = StrSqlSub(IntSubSqlCount) & "" & DblSubNyukinMem(Cnt) & ", "
                    StrSqlSub(IntSubSqlCount) = StrSqlSub(IntSubSqlCount) & "'" & StrSubDateSaled(Cnt) & "') "
                Next

                '最後の得意先の残り行
                If IntLineNo < IntLineMax Then
                    For IntLoop = IntLineNo + 1 To IntLineMax
                        IntSubSqlCount = IntSubSqlCount + 1
                        ReDim Preserve StrSqlSub(IntSubSqlCount)
                        IntLineNo = IntLineNo + 1
                        StrSqlSub(IntSubSqlCount) = P_SetMemberDataDefault(IntKeepNoOrder.ToString(), CStr(IntLineNo), "0", IntPage, 1)
                    Next
                End If

                '----------------------------------------------------------------------------------
                '   INSERT 実行
                WTransaction = ComMjOLE.PubCnectTemp1.BeginTransaction(IsolationLevel.ReadCommitted)
                IntErrCount = 0
                IntExecCount = 0
                ' Header rows are inserted first, then detail rows. Blank entries are skipped, and
                ' IntExecCount counts the statements actually run.
                For Cnt = 1 To UBound(StrSqlMain)
                    If Trim(StrSqlMain(Cnt) & Space(1)) <> "" Then
                        WCommandMain = New OleDb.OleDbCommand(StrSqlInsertMain & StrSqlMain(Cnt), ComMjOLE.PubCnectTemp1)
                        WCommandMain.Transaction = WTransaction
                        WCommandMain.ExecuteNonQuery()
                        WCommandMain.Dispose()
                        IntExecCount = IntExecCount + 1
                    End If
                Next

                If IntErrCount = 0 Then
                    For Cnt = 1 To UBound(StrSqlSub)
                        If Trim(StrSqlSub(Cnt) & Space(1)) <> "" Then
                            WCommandSub = New OleDb.OleDbCommand(StrSqlInsertSub & StrSqlSub(Cnt), ComMjOLE.PubCnectTemp1)
                            WCommandSub.Transaction = WTransaction
                            WCommandSub.ExecuteNonQuery()
                            WCommandSub.Dispose()
                            IntExecCount = IntExecCount + 1
                        End If
                    Next
                End If

                ' Commits when at least one statement ran, and returns the customer count, which
                ' is UBound of StrIkkOrderNo. Otherwise IntRet stays 0.
                If IntErrCount > 0 Then
                    WTransaction.Rollback()
                ElseIf IntExecCount > 0 Then
                    WTransaction.Commit()
                    IntRet = UBound(StrIkkOrderNo)
                End If

                ' Closes the temp database only when this function opened it, leaving a connection
                ' opened by the caller as it was.
                If BlnCloseReOpenMode Then
                    ComMjOLE.S_JetMdbCloseTempMdb1()
                End If
            End If
        End If

        ' Returns the number of customers written, or 0 for a paper-type error, no qualifying
        ' customers, a failed open or no executed statements.
        Return IntRet

    End Function
End Module
