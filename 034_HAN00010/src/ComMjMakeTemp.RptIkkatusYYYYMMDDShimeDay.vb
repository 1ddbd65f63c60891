' Builds the temporary report tables TmpRptHANA4WPMain and TmpRptHANA4WPSub for batch invoices of
' one closing date. It empties both tables, reads the orders whose bill date equals the target and
' that still need a batch invoice, and groups them by bill-to code in the order the query sorts
' them. For the first order of each bill-to code it fills one header slot (addressee, address
' lines, previous balance, payments, carried balance) and records payment indexes in the ByRef
' output arrays. Every order then adds one or more detail lines wrapped to the printable width,
' and its amount and tax are added to that header's totals. After the reader closes, later passes
' count pages per bill-to code, pad each code's last page with blank lines, build INSERT value
' strings and write them in one transaction on the temp database; the result is the number of
' bill-to codes, or 0 on any early exit or when nothing matched.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.Text

Partial Module ComMjMakeTemp

    '************************************************************************************************
    '* 処理      : 一括用請求書（明細有・締日・月別）作成処理
    '* 関数名    : P_MakeTmpRptIkkatusYYYYMMDD_ShimeDay()
    '* 機能      : 印刷用の明細（月別）をテンポラリーファイルに作成する
    '************************************************************************************************
    Public Function P_MakeTmpRptIkkatusYYYYMMDD_ShimeDay( _
        ByVal InStrTargetTable As String, _
        ByVal InStrTargetBillYYYYMMDD As String, _
        ByVal InIntDateMode As Integer, _
        ByVal InIntTypeMode As Integer, _
        ByVal InStrNyukinYYYYMMDD As String, _
                ByRef OutStrOrderTableIndex() As String, _
                ByRef OutStrNyukinAddTableIndex() As String, _
                ByRef OutStrNyukinDelTableIndex() As String, _
                ByVal InIntMemberType As Integer, _
                ByVal InStrPrintMode As String) _
                As Integer

        ' Every Exit Function below leaves this 0, so a caller can treat 0 as nothing produced.
        ' Only a committed insert at the very end replaces it, with the count of bill-to codes.
        P_MakeTmpRptIkkatusYYYYMMDD_ShimeDay = 0

        '指定対象年月日を年月日に分解
        Dim StrTargetYYYY As String = MjComStringProc.P_GetStringLeft(InStrTargetBillYYYYMMDD, 4)
        ' Characters 1–4, 5–6 and 7–8 of the YYYYMMDD argument. The parts go to the payment lookup
        ' and are rebuilt into the YobiMemo2 tag, while the whole string is the query parameter.
        Dim StrTargetMM As String = MjComStringProc.P_GetStringMid(InStrTargetBillYYYYMMDD, 5, 2)

        Dim StrTargetDD As String = MjComStringProc.P_GetStringMid(InStrTargetBillYYYYMMDD, 7, 2)

        Dim StrTmpTableName As String
        Dim StrMsg As String
        Dim StrMsgTitle As String

        ''メインテーブル クリア
        StrTmpTableName = "TmpRptHANA4WPMain"
        ' Both temp tables are emptied before anything is read, so rows from an earlier run are
        ' gone before new ones are added. If a delete fails, the user sees a message and the
        ' function returns 0 before the query runs.
        If ComMjOLE.P_JetTempMdb1TableDelete(StrTmpTableName) = False Then
            StrMsg = "TmpRptHANA4WPMain DELETE 失敗 処理を中止します。"
            StrMsgTitle = "S"
            ComMjMsgBox.S_MsgBox(StrMsg, StrMsgTitle, 1)
            Exit Function
        End If

        ''サブテーブル クリア
        StrTmpTableName = "TmpRptHANA4WPSub"
        ' Same handling as the main table. Because the main table is cleared first, a failure here
        ' can leave it already empty while the sub table still holds old rows.
        If ComMjOLE.P_JetTempMdb1TableDelete(StrTmpTableName) = False Then
            StrMsg = "TmpRptHANA4WPSub DELETE 失敗 処理を中止します。"
            StrMsgTitle = "S"
            ComMjMsgBox.S_MsgBox(StrMsg, StrMsgTitle, 1)
            Exit Function
        End If

        '消費税率抽出
        Dim DblZeiritu As Double
        Dim IntTaxKbnTmpMain As Integer
        Dim IntTaxHasuShoriTmpMain As Integer
        ' P_GetZeiritu(1, ...) returns the rate written to every main row's TaxRitsu and fills the
        ' tax kind and rounding mode by reference. The kind steers the whole calculation below: 0
        ' selects the branches whose titles say amounts exclude tax, and any other value selects
        ' the tax-included branches.
        DblZeiritu = MjComTranslator.P_GetZeiritu(1, IntTaxKbnTmpMain, IntTaxHasuShoriTmpMain)

        Dim StrGokeiTitle As String
        Dim StrHasuTitle As String
        '消費税設定
        If IntTaxKbnTmpMain = 0 Then
            StrGokeiTitle = "消費税等"
            StrHasuTitle = "※金額は税抜金額です。"
        Else
            StrGokeiTitle = "内消費税等"
            StrHasuTitle = "※金額は税込金額です。"
        End If
        Dim StrKazeiMark As String
        If InIntMemberType = 1 Or InIntMemberType = 3 Then
            StrKazeiMark = ""
        Else : StrKazeiMark = "※区分の * 印は課税対象です。"
        End If

        Dim StrTableMainName As String
        Dim StrTableMemberName As String
        Dim StrTableUrikakeName As String
        ' The SELECT list and ORDER BY are prefixed with StrTableMainName, while FROM and WHERE
        ' use InStrTargetTable as given, so the column references resolve only when both name the
        ' same table. Any value other than TblDtOrderMain selects the Han table set.
        If InStrTargetTable = "TblDtOrderMain" Then
            StrTableMainName = "TblDtOrderMain"
            StrTableMemberName = "TblDtOrderMember"
            StrTableUrikakeName = "TblDtUrikakeDataCP8"
        Else
            StrTableMainName = "TblDtOrderHanMain"
            StrTableMemberName = "TblDtOrderHanMember"
            StrTableUrikakeName = "TblDtUrikakeDataHan"
        End If

        Dim IntLineMaxAll As Integer
        Dim DblWidthMaxAll As Double

        ' P_GetIkkatsuLineMax maps the paper type to the number of detail lines per page and
        ' returns the printable width by reference in DblWidthMaxAll; a return of 0 is treated as
        ' an unknown type. The line count drives page numbering and padding at the end, and the
        ' width drives the wrapping loop.
        IntLineMaxAll = P_GetIkkatsuLineMax(InIntTypeMode, DblWidthMaxAll)
        If IntLineMaxAll = 0 Then
            StrMsg = "用紙タイプエラー TYPE=" & CStr(InIntTypeMode) & " P_MakeTmpRptIkkatusYYYYMMDD_ShimeDay"
            StrMsgTitle = "S"
            ComMjMsgBox.S_MsgBox(StrMsg, StrMsgTitle, 1)
            Exit Function
        End If

        '時間取得
        Dim StartTime As DateTime = System.DateTime.Now

        ' Called before the INSERT values are built. Those values read the module-level
        ' ObjStrFurikomi1–5, ObjStrJisha* and ObjStrUserNmTopInfo variables.
        Call S_SetObjVariableJishaJoho()


        'コマンド生成
        Dim sCmd As OleDbCommand

        '全文内容取得
        Dim StrSql As New StringBuilder(128)
        Dim StrSqlSelect As String
        Dim StrSqlFrom As String
        Dim StrSqlWhere As String
        Dim StrSqlOrder As String
        StrSqlSelect = "SELECT "
        ' BILL_CD is the grouping key for the whole function. When the order's BillKubun is '2',
        ' the order's own customer is the bill-to code; otherwise it is the customer found through
        ' BillingCd under the alias TblMfCustomer_1. The same expression is repeated in ORDER BY.
        StrSqlSelect &= "IIf(" & StrTableMainName & ".BillKubun='2'," & StrTableMainName & ".CustomerCd,TblMfCustomer_1.CustomerCd) AS BILL_CD, "

        StrSqlSelect &= StrTableMainName & ".DateSeikyu, "
        StrSqlSelect &= StrTableMainName & ".DateSaled, "
        StrSqlSelect &= StrTableMainName & ".DatePrintSeikyusho,"
        StrSqlSelect &= StrTableMainName & ".DateNoki,"
        StrSqlSelect &= StrTableMainName & ".OrderNo, "
        StrSqlSelect &= StrTableMainName & ".ReportType, "

        StrSqlSelect &= StrTableMainName & ".TotalGokeiGaku, "
        StrSqlSelect &= StrTableMainName & ".TotalZeinukiGaku, "
        StrSqlSelect &= StrTableMainName & ".TotalKazeiTaishoGaku, "
        StrSqlSelect &= StrTableMainName & ".TotalHikazeiTaishoGaku, "
        StrSqlSelect &= StrTableMainName & ".TaxRitsu as TaxRitsuMain, "
        StrSqlSelect &= StrTableMainName & ".TaxKbn, "
        StrSqlSelect &= StrTableMainName & ".TaxHasuShori, "
        StrSqlSelect &= StrTableMainName & ".TotalTaxGaku, "
        StrSqlSelect &= StrTableMainName & ".TotalGijutsu, "
        StrSqlSelect &= StrTableMainName & ".TotalBuhin, "
        StrSqlSelect &= StrTableMainName & ".TotalSonota, "
        StrSqlSelect &= StrTableMainName & ".TotalZeiHoken, "
        StrSqlSelect &= StrTableMainName & ".TotalNebiki, "
        StrSqlSelect &= StrTableMainName & ".TotalGenka, "
        StrSqlSelect &= StrTableMainName & ".CarName, "
        StrSqlSelect &= StrTableMainName & ".CarKindNm, "
        StrSqlSelect &= StrTableMainName & ".GradeType, "
        StrSqlSelect &= StrTableMainName & ".Katashiki, "
        StrSqlSelect &= StrTableMainName & ".RikuunKyoku, "
        StrSqlSelect &= StrTableMainName & ".NumPlateNum1, "
        StrSqlSelect &= StrTableMainName & ".NumPlateKigo, "
        StrSqlSelect &= StrTableMainName & ".NumPlateNum2, "
        StrSqlSelect &= StrTableMainName & ".ShadaiBango, "

        StrSqlSelect &= StrTableMainName & ".SokoKyori, "

        StrSqlSelect &= StrTableMainName & ".KatashikiNo, "
        StrSqlSelect &= StrTableMainName & ".RuibetsuNo, "
        StrSqlSelect &= StrTableMainName & ".ShonenGengo, "
        StrSqlSelect &= StrTableMainName & ".ShonenNen, "
        StrSqlSelect &= StrTableMainName & ".ShonenTuki, "
        StrSqlSelect &= StrTableMainName & ".DateShaken, "
        StrSqlSelect &= StrTableMainName & ".GendokiKatashiki, "
        StrSqlSelect &= StrTableMainName & ".DateToroku, "
        StrSqlSelect &= StrTableMainName & ".CustomerCd, "
        StrSqlSelect &= StrTableMainName & ".CutomerName, "
        StrSqlSelect &= StrTableMainName & ".CustomerKana, "
        StrSqlSelect &= StrTableMainName & ".CustomerGroupName, "
        StrSqlSelect &= StrTableMainName & ".CustomerStaffName, "
        StrSqlSelect &= StrTableMainName & ".CutomerCityCd, "
        StrSqlSelect &= StrTableMainName & ".CutomerPostNo, "
        StrSqlSelect &= StrTableMainName & ".CutomerPrefName, "
        StrSqlSelect &= StrTableMainName & ".CutomerCityName, "
        StrSqlSelect &= StrTableMainName & ".CutomerChoikiName, "
        StrSqlSelect &= StrTableMainName & ".CutomerBanchi, "
        StrSqlSelect &= StrTableMainName & ".CutomerBuillName, "
        StrSqlSelect &= StrTableMainName & ".CutomerRoomNo, "
        StrSqlSelect &= StrTableMainName & ".CutomerTelNo, "
        StrSqlSelect &= StrTableMainName & ".CutomerTel_InSideNo, "
        StrSqlSelect &= StrTableMainName & ".CutomerTel_CellNo, "
        StrSqlSelect &= StrTableMainName & ".CutomerTel_FaxNo, "
        StrSqlSelect &= StrTableMainName & ".CustomerCarId, "
        StrSqlSelect &= StrTableMainName & ".KbnCustomer, "
        StrSqlSelect &= StrTableMainName & ".Notes, "
        StrSqlSelect &= StrTableMainName & ".StaffName, "
        StrSqlSelect &= StrTableMainName & ".StaffCd, "
        StrSqlSelect &= StrTableMainName & ".YushoMushoKbn, "
        StrSqlSelect &= StrTableMainName & ".DatePrintShijisho, "
        StrSqlSelect &= StrTableMainName & ".BillKubun, "
        StrSqlSelect &= StrTableMainName & ".BlanchNo, "
        StrSqlSelect &= StrTableMainName & ".BillingCd, "
        StrSqlSelect &= StrTableMainName & ".HanbaiKbn, "
        StrSqlSelect &= StrTableMainName & ".YobiText1 as HeadString, "
        StrSqlSelect &= StrTableMainName & ".YobiNum1 as BillKubunCst, "
        StrSqlSelect &= StrTableMainName & ".DeleteFlg "
        ' The customer master is joined twice: once on the order's CustomerCd, and once as
        ' TblMfCustomer_1 on BillingCd. The second join supplies the bill-to code and the
        ' BillKubun tested in the WHERE clause; LEFT JOIN keeps orders whose codes have no master
        ' row.
        StrSqlFrom = "FROM (" & InStrTargetTable & " LEFT JOIN TblMfCustomer ON "
        StrSqlFrom &= InStrTargetTable & ".CustomerCd = TblMfCustomer.CustomerCd) "
        StrSqlFrom &= " LEFT JOIN TblMfCustomer AS TblMfCustomer_1 ON "
        StrSqlFrom &= InStrTargetTable & ".BillingCd = TblMfCustomer_1.CustomerCd "


        ' An order qualifies when it is not deleted, has a sale date, has a bill date equal to the
        ' parameter and has no invoice print date yet. It must also be batch-billed: its BillKubun
        ' is '2', its YobiNum1 is 2, or its BillKubun is '3' and the bill-to customer's BillKubun
        ' is '2'. TRIM(x & '') turns Null into an empty string, so Null counts as blank.
        StrSqlWhere = " WHERE("
        '2013.02.21 CHANGE 通常注文分も対象にする
        StrSqlWhere &= "(" & InStrTargetTable & ".DeleteFlg='0') And "
        StrSqlWhere &= "(TRIM(" & InStrTargetTable & ".DateSaled & '') <>'') And "
        StrSqlWhere &= "(TRIM(" & InStrTargetTable & ".BillYYYYMMDD & '') <>'') And "
        ' This is the query's only ? marker, bound positionally by the AddWithValue below.
        StrSqlWhere &= "(TRIM(" & InStrTargetTable & ".BillYYYYMMDD & '') =?) And "
        StrSqlWhere &= "(TRIM(" & InStrTargetTable & ".DatePrintSeikyusho & '')='') AND "
        '請求出力フラグONでも印刷しない条件有
        StrSqlWhere &= "("
        StrSqlWhere &= "(" & InStrTargetTable & ".BillKubun='2') OR "
        StrSqlWhere &= "(" & InStrTargetTable & ".YobiNum1=2) OR "
        StrSqlWhere &= "((" & InStrTargetTable & ".BillKubun='3') AND "
        StrSqlWhere &= "(TblMfCustomer_1.BillKubun='2')) "
        StrSqlWhere &= ")"
        StrSqlWhere &= ") "
        ' Sorting by bill-to code, then sale date, then order number keeps all orders of one
        ' invoice contiguous and in date order. The grouping in the read loop and both
        ' page-counting passes detect the end of an invoice by a change in consecutive codes, so
        ' they depend on this order.
        StrSqlOrder = " ORDER BY IIf(" & StrTableMainName & ".BillKubun='2'," & StrTableMainName & ".CustomerCd,TblMfCustomer_1.CustomerCd), " & StrTableMainName & ".DateSaled ," & StrTableMainName & ".OrderNo; "

        StrSql.Append(StrSqlSelect)
        StrSql.Append(StrSqlFrom)
        StrSql.Append(StrSqlWhere)
        StrSql.Append(StrSqlOrder)

        sCmd = New OleDbCommand(StrSql.ToString, ComMjOLE.PubCnDat)
        ' A Nothing argument is sent as an empty string. That matches no row, because the WHERE
        ' clause also requires a non-blank BillYYYYMMDD.
        sCmd.Parameters.AddWithValue("@BillYYYYMMDD", If(InStrTargetBillYYYYMMDD, ""))
        ' The reader stays open on PubCnDat for the whole grouping loop and is closed only after
        ' it; each row is one order.
        Dim dRd As OleDbDataReader = sCmd.ExecuteReader

        '●一括専用変数配列＝全体請求書毎に１データ
        Dim StrArrayIkkatsuBillCd() As String
        ' Per-bill-to arrays, indexed 1..IntOrderNo in step with StrArrayIkkatsuBillCd. All of
        ' them are grown together at each new bill-to code, so one index addresses every header
        ' field of one invoice and later becomes one TmpRptHANA4WPMain row.
        Dim StrArrayIkkatsuTopRight1() As String
        Dim StrArrayIkkatsuTopRight2() As String
        Dim IntArrayIkkatsuTorihikisakiCd() As Integer
        Dim StrArrayIkkatsuTorihikisakiNm1() As String
        Dim StrArrayIkkatsuTorihikisakiNmKana() As String
        Dim StrArrayIkkatsuBukaNm() As String
        Dim StrArrayIkkatsuTantousyaNm() As String
        Dim StrArrayIkkatsuCityCd() As String
        Dim StrArrayIkkatsuPostNo() As String
        Dim StrArrayIkkatsuAdress1() As String
        Dim StrArrayIkkatsuAdress2() As String
        Dim StrArrayIkkatsuAdress3() As String
        Dim StrArrayIkkatsuTelFaxNm() As String
        Dim StrArrayIkkatsuMemo() As String
        Dim StrArrayIkkatsuStaffNm() As String
        Dim IntArrayIkkatsuStaffCd() As Integer
        Dim StrArrayIkkatsuHanbaikbn() As String
        Dim StrArrayIkkatsuBillingCd() As String
        Dim StrArrayIkkatsuYobiMemo0() As String
        Dim StrArrayIkkatsuYobiMemo1() As String
        Dim DblArrayIkkatsuTax() As Double
        Dim StrArrayIkkatsuYobiMemo2() As String
        Dim StrArrayIkkatsuYobiMemo3() As String
        Dim StrArrayIkkatsuYobiMemo4() As String
        Dim StrArrayIkkatsuYobiMemo5() As String
        Dim StrArrayIkkatsuYobiMemo6() As String
        Dim StrArrayIkkatsuYobiMemo7() As String
        Dim StrArrayIkkatsuYobiMemo8() As String
        Dim StrArrayIkkatsuYobiMemo9() As String
        Dim DblArrayIkkatsuZenkai() As Double
        Dim DblArrayIkkatsuNyukin() As Double
        Dim DblArrayIkkatsuZan() As Double
        Dim DblArrayIkkatsuUri() As Double
        Dim DblArrayIkkatsuSeikyuKin() As Double
        '明細改ページ用（ページ数）
        Dim IntArrayIkkatsuMeisaiCnt() As Integer


        '●一括専用変数配列＝明細行毎に１データ
        Dim StrArrayIkkatsuBillCdSub() As String
        ' Per-printed-line arrays, indexed 1..IntIkkatsuSubCnt. An order yields its first row plus
        ' one more for every extra text piece or wrapped segment. Each row repeats the bill-to
        ' code in StrArrayIkkatsuBillCdSub, so the later passes can find where one invoice ends;
        ' each becomes one TmpRptHANA4WPSub row.
        Dim IntArrayIkkatsuIndexMain() As Integer
        Dim IntArrayIkkatsuIndexSub() As Integer
        Dim IntArrayIkkatsuOrderNo() As Integer
        Dim StrArrayIkkatsuGrp1() As String
        Dim StrArrayIkkatsuGrp2() As String
        Dim StrArrayIkkatsuGrp3() As String
        Dim StrArrayIkkatsuGrp4() As String
        Dim StrArrayIkkatsuHINMEI() As String
        Dim StrArrayIkkatsuPrice() As String
        Dim StrArrayIkkatsuSuuryou() As String
        Dim StrArrayIkkatsuTANI() As String
        Dim StrArrayIkkatsuBuhinMny() As String
        Dim StrArrayIkkatsuGijutsuMny() As String
        Dim StrArrayIkkatsuShohiMny() As String
        Dim StrArrayIkkatsuTax() As String
        Dim DblArrayIkkatsuKazeiMny() As Double
        Dim DblArrayIkkatsuNebiki() As Double
        Dim DblArrayIkkatsuHikazeiMny() As Double
        Dim DblArrayIkkatsuShohizeiMny() As Double
        Dim StrArrayIkkatsuTaxType() As String
        Dim DblArrayIkkatsuTaxRateSP() As Double
        Dim DblArrayIkkatsuSeikyuMem() As Double
        Dim DblArrayIkkatsuNyukinMem() As Double
        Dim StrArrayIkkatsuDateSaled() As String

        ' IntOrderNo counts bill-to codes and IntIkkatsuSubCnt counts printed lines.
        ' IntIkkatsuMainCnt counts orders returned in OutStrOrderTableIndex, and the two Nyukin
        ' counters count entries of the payment output arrays. IntBillCodeIndex is the header slot
        ' that receives the current order's totals.
        Dim IntIkkatsuMainCnt As Integer
        Dim IntIkkatsuSubCnt As Integer
        Dim IntNyukinAddCnt As Integer
        Dim IntNyukinDelCnt As Integer
        Dim IntBillCodeIndex As Integer

        '処理フラグ
        Dim BlnOpenFlg As Boolean

        Dim IntOrderNo As Integer
        Dim IntCnt As Integer
        Dim IntCntLine As Integer
        Dim IntSyouhinCnt As Integer
        Dim IntPlusLine As Integer
        Dim IntPlusHinmeiCount As Integer

        Dim StrBillYYYYMM As String
        Dim StrKbnCustomer As String
        Dim StrZenPrefName As String
        Dim StrZenCityName As String
        Dim StrZenChoikiName As String
        Dim StrZenBanti As String
        Dim StrZenBill As String
        Dim StrZenRoom As String
        Dim StrBillStr As String

        Dim DblCalcKingkuTmp As Double
        Dim DblCalcShohiZeiTmp As Double
        Dim DblNeedPrintWidth As Double
        Dim BlnEndFlg As Boolean
        Dim BlnLoopFlg2 As Boolean

        'マスタデータでなく直接取得
        Dim StrPlusSyouhinmei() As String
        Dim StrPlusSyouhinmei_Price() As String
        Dim StrPlusSyouhinmei_Suury() As String
        Dim StrPlusSyouhinmei_Tani() As String
        Dim StrPlusSyouhinmei_Kingaku() As String
        Dim StrPlusSyouhinmei_Tax() As String
        Dim StrPlusSyouhinmei_cr_lf() As String
        Dim StrArrayHinmeiLine() As String

        ' State of the width-fitting loop for one text piece. lngmoji is the start offset of the
        ' next segment, lngCheck the length being tried, lngMojiMax the piece length, lngNow the
        ' characters consumed so far, and intCount3 the segment index in StrArrayHinmeiLine.
        Dim lngmoji As Integer
        Dim lngCheck As Integer
        Dim lngMojiMax As Integer
        Dim lngNow As Integer
        Dim lngLine As Integer
        Dim intCount3 As Integer

        IntOrderNo = 0
        ' Size 0 gives each array only the unused slot 0, so UBound of StrArrayIkkatsuBillCd
        ' equals the number of bill-to codes at every point, and the final result reads it.
        ReDim StrArrayIkkatsuBillCd(IntOrderNo)
        ReDim StrArrayIkkatsuTopRight1(IntOrderNo)
        ReDim StrArrayIkkatsuTopRight2(IntOrderNo)
        ReDim IntArrayIkkatsuTorihikisakiCd(IntOrderNo)
        ReDim StrArrayIkkatsuTorihikisakiNm1(IntOrderNo)
        ReDim StrArrayIkkatsuTorihikisakiNmKana(IntOrderNo)
        ReDim StrArrayIkkatsuBukaNm(IntOrderNo)
        ReDim StrArrayIkkatsuTantousyaNm(IntOrderNo)
        ReDim StrArrayIkkatsuCityCd(IntOrderNo)
        ReDim StrArrayIkkatsuPostNo(IntOrderNo)
        ReDim StrArrayIkkatsuAdress1(IntOrderNo)
        ReDim StrArrayIkkatsuAdress2(IntOrderNo)
        ReDim StrArrayIkkatsuAdress3(IntOrderNo)
        ReDim StrArrayIkkatsuTelFaxNm(IntOrderNo)
        ReDim StrArrayIkkatsuMemo(IntOrderNo)
        ReDim StrArrayIkkatsuStaffNm(IntOrderNo)
        ReDim IntArrayIkkatsuStaffCd(IntOrderNo)
        ReDim StrArrayIkkatsuHanbaikbn(IntOrderNo)
        ReDim StrArrayIkkatsuBillingCd(IntOrderNo)
        ReDim StrArrayIkkatsuYobiMemo0(IntOrderNo)
        ReDim StrArrayIkkatsuYobiMemo1(IntOrderNo)
        ReDim DblArrayIkkatsuTax(IntOrderNo)
        ReDim StrArrayIkkatsuYobiMemo2(IntOrderNo)
        ReDim StrArrayIkkatsuYobiMemo3(IntOrderNo)
        ReDim StrArrayIkkatsuYobiMemo4(IntOrderNo)
        ReDim StrArrayIkkatsuYobiMemo5(IntOrderNo)
        ReDim StrArrayIkkatsuYobiMemo6(IntOrderNo)
        ReDim StrArrayIkkatsuYobiMemo7(IntOrderNo)
        ReDim StrArrayIkkatsuYobiMemo8(IntOrderNo)
        ReDim StrArrayIkkatsuYobiMemo9(IntOrderNo)
        ReDim DblArrayIkkatsuZenkai(IntOrderNo)
        ReDim DblArrayIkkatsuNyukin(IntOrderNo)
        ReDim DblArrayIkkatsuZan(IntOrderNo)
        ReDim DblArrayIkkatsuUri(IntOrderNo)
        ReDim DblArrayIkkatsuSeikyuKin(IntOrderNo)
        ReDim IntArrayIkkatsuMeisaiCnt(IntOrderNo)

        IntIkkatsuSubCnt = 0
        ReDim StrArrayIkkatsuBillCdSub(IntIkkatsuSubCnt)
        ReDim IntArrayIkkatsuIndexMain(IntIkkatsuSubCnt)
        ReDim IntArrayIkkatsuIndexSub(IntIkkatsuSubCnt)
        ReDim IntArrayIkkatsuOrderNo(IntIkkatsuSubCnt)
        ReDim StrArrayIkkatsuGrp1(IntIkkatsuSubCnt)
        ReDim StrArrayIkkatsuGrp2(IntIkkatsuSubCnt)
        ReDim StrArrayIkkatsuGrp3(IntIkkatsuSubCnt)
        ReDim StrArrayIkkatsuGrp4(IntIkkatsuSubCnt)
        ReDim StrArrayIkkatsuHINMEI(IntIkkatsuSubCnt)
        ReDim StrArrayIkkatsuPrice(IntIkkatsuSubCnt)
        ReDim StrArrayIkkatsuSuuryou(IntIkkatsuSubCnt)
        ReDim StrArrayIkkatsuTANI(IntIkkatsuSubCnt)
        ReDim StrArrayIkkatsuBuhinMny(IntIkkatsuSubCnt)
        ReDim StrArrayIkkatsuGijutsuMny(IntIkkatsuSubCnt)
        ReDim StrArrayIkkatsuShohiMny(IntIkkatsuSubCnt)
        ReDim StrArrayIkkatsuTax(IntIkkatsuSubCnt)
        ReDim DblArrayIkkatsuKazeiMny(IntIkkatsuSubCnt)
        ReDim DblArrayIkkatsuNebiki(IntIkkatsuSubCnt)
        ReDim DblArrayIkkatsuHikazeiMny(IntIkkatsuSubCnt)
        ReDim DblArrayIkkatsuShohizeiMny(IntIkkatsuSubCnt)
        ReDim StrArrayIkkatsuTaxType(IntIkkatsuSubCnt)
        ReDim DblArrayIkkatsuTaxRateSP(IntIkkatsuSubCnt)
        ReDim DblArrayIkkatsuSeikyuMem(IntIkkatsuSubCnt)
        ReDim DblArrayIkkatsuNyukinMem(IntIkkatsuSubCnt)
        ReDim StrArrayIkkatsuDateSaled(IntIkkatsuSubCnt)

        Dim IntCount As Integer
        IntCount = 0

        '●伝票番号インデックスＯＵＴ
        IntIkkatsuMainCnt = 0
        ' The three ByRef outputs are reset to a single empty slot 0, and entries are appended
        ' from index 1. Any contents the caller passed in are discarded, even on the early exits
        ' further down.
        ReDim OutStrOrderTableIndex(IntIkkatsuMainCnt)

        '●入金追加データ用伝票番号インデックスＯＵＴ
        IntNyukinAddCnt = 0
        ReDim OutStrNyukinAddTableIndex(IntNyukinAddCnt)

        '●入金削除データ用伝票番号インデックスＯＵＴ
        IntNyukinDelCnt = 0
        ReDim OutStrNyukinDelTableIndex(IntNyukinDelCnt)

        ' Rows arrive sorted by bill-to code, so a code already present belongs to the previous
        ' row. A code not yet present starts a new invoice header before the order's lines are
        ' added.
        While dRd.Read
            If dRd.HasRows Then

                '請求先
                IntBillCodeIndex = P_SearchBillCodeIndex(StrArrayIkkatsuBillCd, _
                                dRd.Item("BILL_CD").ToString _
                                )

                If IntBillCodeIndex = 0 Then

                    ' Every per-bill-to array is extended by one in lockstep. Leaving one out
                    ' would make the index used below run past its bounds for that array.
                    IntOrderNo = IntOrderNo + 1
                    ReDim Preserve StrArrayIkkatsuBillCd(IntOrderNo)
                    ReDim Preserve StrArrayIkkatsuTopRight1(IntOrderNo)
                    ReDim Preserve StrArrayIkkatsuTopRight2(IntOrderNo)
                    ReDim Preserve IntArrayIkkatsuTorihikisakiCd(IntOrderNo)
                    ReDim Preserve StrArrayIkkatsuTorihikisakiNm1(IntOrderNo)
                    ReDim Preserve StrArrayIkkatsuTorihikisakiNmKana(IntOrderNo)
                    ReDim Preserve StrArrayIkkatsuBukaNm(IntOrderNo)
                    ReDim Preserve StrArrayIkkatsuTantousyaNm(IntOrderNo)
                    ReDim Preserve StrArrayIkkatsuCityCd(IntOrderNo)
                    ReDim Preserve StrArrayIkkatsuPostNo(IntOrderNo)
                    ReDim Preserve StrArrayIkkatsuAdress1(IntOrderNo)
                    ReDim Preserve StrArrayIkkatsuAdress2(IntOrderNo)
                    ReDim Preserve StrArrayIkkatsuAdress3(IntOrderNo)
                    ReDim Preserve StrArrayIkkatsuTelFaxNm(IntOrderNo)
                    ReDim Preserve StrArrayIkkatsuMemo(IntOrderNo)
                    ReDim Preserve StrArrayIkkatsuStaffNm(IntOrderNo)
                    ReDim Preserve IntArrayIkkatsuStaffCd(IntOrderNo)
                    ReDim Preserve StrArrayIkkatsuHanbaikbn(IntOrderNo)
                    ReDim Preserve StrArrayIkkatsuBillingCd(IntOrderNo)
                    ReDim Preserve StrArrayIkkatsuYobiMemo0(IntOrderNo)
                    ReDim Preserve StrArrayIkkatsuYobiMemo1(IntOrderNo)
                    ReDim Preserve DblArrayIkkatsuTax(IntOrderNo)
                    ReDim Preserve StrArrayIkkatsuYobiMemo2(IntOrderNo)
                    ReDim Preserve StrArrayIkkatsuYobiMemo3(IntOrderNo)
                    ReDim Preserve StrArrayIkkatsuYobiMemo4(IntOrderNo)
                    ReDim Preserve StrArrayIkkatsuYobiMemo5(IntOrderNo)
                    ReDim Preserve StrArrayIkkatsuYobiMemo6(IntOrderNo)
                    ReDim Preserve StrArrayIkkatsuYobiMemo7(IntOrderNo)
                    ReDim Preserve StrArrayIkkatsuYobiMemo8(IntOrderNo)
                    ReDim Preserve StrArrayIkkatsuYobiMemo9(IntOrderNo)
                    ReDim Preserve DblArrayIkkatsuZenkai(IntOrderNo)
                    ReDim Preserve DblArrayIkkatsuNyukin(IntOrderNo)
                    ReDim Preserve DblArrayIkkatsuZan(IntOrderNo)
                    ReDim Preserve DblArrayIkkatsuUri(IntOrderNo)
                    ReDim Preserve DblArrayIkkatsuSeikyuKin(IntOrderNo)
                    ReDim Preserve IntArrayIkkatsuMeisaiCnt(IntOrderNo)


                    ' The bill-to code is kept twice. StrArrayIkkatsuBillCd is the search key and
                    ' becomes the main row's OrderNo column, while StrArrayIkkatsuBillingCd feeds
                    ' the lookups and the BillingCd column.
                    StrArrayIkkatsuBillCd(IntOrderNo) = dRd.Item("BILL_CD").ToString
                    StrArrayIkkatsuBillingCd(IntOrderNo) = dRd.Item("BILL_CD").ToString

                    StrArrayIkkatsuYobiMemo1(IntOrderNo) = StrGokeiTitle

                    '集計年月
                    StrBillYYYYMM = ""
                    ' P_TopRightMake returns the first top-right heading and fills StrBillYYYYMM
                    ' and TopRight2 through the arguments marked OUT. StrBillYYYYMM is cleared
                    ' first so the previous code's value cannot carry over; the result is stored
                    ' as YobiMemo0.
                    StrArrayIkkatsuTopRight1(IntOrderNo) = P_TopRightMake(InIntDateMode, _
                                    StrArrayIkkatsuBillingCd(IntOrderNo), _
                                    StrTargetYYYY, StrTargetMM, _
                                    "", _
                                    InIntTypeMode, _
                                    "", _
                                    StrBillYYYYMM, _
                                    StrArrayIkkatsuTopRight2(IntOrderNo))   'OUT

                    StrArrayIkkatsuYobiMemo0(IntOrderNo) = StrBillYYYYMM


                    ' Appending a space and trimming turns an empty or blank column into an empty
                    ' string before the numeric test. A non-numeric customer code is stored as 0,
                    ' because this value is written unquoted into the CustomerCd column.
                    If IsNumeric(Trim(dRd.Item("CustomerCd").ToString & Space(1))) = True Then
                        IntArrayIkkatsuTorihikisakiCd(IntOrderNo) = CInt(Trim(dRd.Item("CustomerCd").ToString & Space(1)))
                    Else
                        IntArrayIkkatsuTorihikisakiCd(IntOrderNo) = 0
                    End If

                    '請求先は得意先情報から切り離す
                    If dRd.Item("BillKubun").ToString <> "3" Then
                        StrArrayIkkatsuTorihikisakiNm1(IntOrderNo) = Trim(dRd.Item("CutomerName").ToString & Space(1))
                        StrArrayIkkatsuBukaNm(IntOrderNo) = Trim(dRd.Item("CustomerGroupName").ToString & Space(1))
                        StrArrayIkkatsuTantousyaNm(IntOrderNo) = Trim(dRd.Item("CustomerStaffName").ToString & Space(1))
                        StrKbnCustomer = Trim(dRd.Item("KbnCustomer").ToString & Space(1))
                        StrArrayIkkatsuTorihikisakiNmKana(IntOrderNo) = Trim(dRd.Item("CustomerKana").ToString & Space(1))
                        StrArrayIkkatsuCityCd(IntOrderNo) = Trim(dRd.Item("CutomerCityCd").ToString & Space(1))
                        StrArrayIkkatsuPostNo(IntOrderNo) = Trim(dRd.Item("CutomerPostNo").ToString & Space(1))
                        StrZenPrefName = Trim(dRd.Item("CutomerPrefName").ToString & Space(1))
                        StrZenCityName = Trim(dRd.Item("CutomerCityName").ToString & Space(1))
                        StrZenChoikiName = Trim(dRd.Item("CutomerChoikiName").ToString & Space(1))
                        StrZenBanti = Trim(dRd.Item("CutomerBanchi").ToString & Space(1))
                        StrZenBill = Trim(dRd.Item("CutomerBuillName").ToString & Space(1))
                        StrZenRoom = Trim(dRd.Item("CutomerRoomNo").ToString & Space(1))
                    Else
                        StrArrayIkkatsuTorihikisakiNm1(IntOrderNo) = vbNullString
                        StrArrayIkkatsuBukaNm(IntOrderNo) = vbNullString
                        StrArrayIkkatsuTantousyaNm(IntOrderNo) = vbNullString
                        StrKbnCustomer = vbNullString
                        StrArrayIkkatsuTorihikisakiNmKana(IntOrderNo) = vbNullString
                        StrArrayIkkatsuCityCd(IntOrderNo) = "0"
                        StrArrayIkkatsuPostNo(IntOrderNo) = vbNullString
                        StrZenPrefName = vbNullString
                        StrZenCityName = vbNullString
                        StrZenChoikiName = vbNullString
                        StrZenBanti = vbNullString
                        StrZenBill = vbNullString
                        StrZenRoom = vbNullString

                        StrBillStr = MjComTranslator.P_GetTransCustomer _
                                        (StrArrayIkkatsuBillingCd(IntOrderNo), 2)

                        If StrBillStr <> vbNullString Then
                            Dim strBillResultArray() As String
                            strBillResultArray = StrBillStr.Split(ControlChars.Tab)

                            ' Field positions used: 0 name, 1 kana, 2 department, 3 contact
                            ' person, 5 city code, 6 postal code, 7–10 area, block, building and
                            ' room, 16–17 prefecture and city, 18 customer kind. With 11 or fewer
                            ' fields, the blanks set above stay in place.
                            If UBound(strBillResultArray) > 10 Then
                                StrArrayIkkatsuTorihikisakiNm1(IntOrderNo) = strBillResultArray(0) & ""
                                StrArrayIkkatsuBukaNm(IntOrderNo) = strBillResultArray(2) & ""
                                StrArrayIkkatsuTantousyaNm(IntOrderNo) = strBillResultArray(3) & ""
                                StrKbnCustomer = strBillResultArray(18) & ""
                                StrArrayIkkatsuTorihikisakiNmKana(IntOrderNo) = strBillResultArray(1) & ""
                                StrArrayIkkatsuCityCd(IntOrderNo) = strBillResultArray(5) & ""
                                StrArrayIkkatsuPostNo(IntOrderNo) = strBillResultArray(6) & ""
                                StrZenPrefName = strBillResultArray(16) & ""
                                StrZenCityName = strBillResultArray(17) & ""
                                StrZenChoikiName = strBillResultArray(7) & ""
                                StrZenBanti = strBillResultArray(8) & ""
                                StrZenBill = strBillResultArray(9) & ""
                                StrZenRoom = strBillResultArray(10) & ""
                            End If

                        End If

                    End If



                    '市区町村コードが数字でなければ0
                    If IsNumeric(StrArrayIkkatsuCityCd(IntOrderNo)) = False Then
                        StrArrayIkkatsuCityCd(IntOrderNo) = "0"
                    End If

                    '得意先部課ブランクの時
                    If Trim(StrArrayIkkatsuBukaNm(IntOrderNo) & Space(1)) = vbNullString Then
                        '得意先担当者ブランクの時
                        If Trim(StrArrayIkkatsuTantousyaNm(IntOrderNo) & Space(1)) = vbNullString Then
                            If StrKbnCustomer <> "1" Then
                                StrArrayIkkatsuTorihikisakiNm1(IntOrderNo) = Trim(StrArrayIkkatsuTorihikisakiNm1(IntOrderNo) & Space(1)) & " 御中"
                            Else
                                StrArrayIkkatsuTorihikisakiNm1(IntOrderNo) = Trim(StrArrayIkkatsuTorihikisakiNm1(IntOrderNo) & Space(1)) & " 様"
                            End If
                        Else
                            StrArrayIkkatsuTorihikisakiNm1(IntOrderNo) = Trim(StrArrayIkkatsuTorihikisakiNm1(IntOrderNo) & Space(1))
                        End If
                    Else
                        StrArrayIkkatsuTorihikisakiNm1(IntOrderNo) = Trim(StrArrayIkkatsuTorihikisakiNm1(IntOrderNo) & Space(1))
                    End If

                    '得意先部課ブランクでない時
                    If Trim(StrArrayIkkatsuBukaNm(IntOrderNo) & Space(1)) <> vbNullString Then
                        '得意先担当者ブランクの時
                        If Trim(StrArrayIkkatsuTantousyaNm(IntOrderNo) & Space(1)) = vbNullString Then
                            StrArrayIkkatsuBukaNm(IntOrderNo) = Trim(StrArrayIkkatsuBukaNm(IntOrderNo) & Space(1)) & " 御中"
                        Else
                            StrArrayIkkatsuBukaNm(IntOrderNo) = Trim(StrArrayIkkatsuBukaNm(IntOrderNo) & Space(1))
                        End If
                    Else
                        StrArrayIkkatsuBukaNm(IntOrderNo) = vbNullString
                    End If

                    '得意先担当者あり
                    If Trim(StrArrayIkkatsuTantousyaNm(IntOrderNo) & Space(1)) <> vbNullString Then
                        StrArrayIkkatsuTantousyaNm(IntOrderNo) = Trim(StrArrayIkkatsuTantousyaNm(IntOrderNo) & Space(1)) & " 様"
                    End If

                    '郵便番号フォーマット化
                    StrArrayIkkatsuPostNo(IntOrderNo) = "〒" & MjComStringProc.P_GetPostNoFormat(StrArrayIkkatsuPostNo(IntOrderNo))


                    '得意先住所１・２変換
                    StrBillStr = Trim(StrZenPrefName & Space(1)) & Trim(StrZenCityName & Space(1)) & Trim(StrZenChoikiName & Space(1)) & Trim(StrZenBanti & Space(1))

                    If StrBillStr.Length <= 24 Then
                        '１列に収まるなら　文字数が指定より少ないなら
                        StrArrayIkkatsuAdress1(IntOrderNo) = StrBillStr
                        StrArrayIkkatsuAdress2(IntOrderNo) = Trim(StrZenBill & Space(1)) & Trim(StrZenRoom & Space(1))
                        StrArrayIkkatsuAdress3(IntOrderNo) = vbNullString
                    Else
                        StrBillStr = Trim(StrZenPrefName & Space(1)) & Trim(StrZenCityName & Space(1)) & Trim(StrZenChoikiName & Space(1))

                        If StrBillStr.Length <= 24 Then
                            '１列に収まるなら　文字数が指定より少ないなら
                            StrArrayIkkatsuAdress1(IntOrderNo) = StrBillStr
                            ' The block number is right-aligned in 23 characters by prefixing 24
                            ' full-width spaces and keeping the last 23. For a 5-character block,
                            ' 29 characters become 18 spaces plus the block.
                            StrArrayIkkatsuAdress2(IntOrderNo) = MjComStringProc.P_GetStringRight(StrConv(Space(24), VbStrConv.Wide, 0) & Trim(StrZenBanti & Space(1)), 23)
                            StrArrayIkkatsuAdress3(IntOrderNo) = Trim(StrZenBill & Space(1)) & Trim(StrZenRoom & Space(1))
                        Else
                            StrArrayIkkatsuAdress1(IntOrderNo) = Trim(StrZenPrefName & Space(1)) & Trim(StrZenCityName & Space(1))
                            StrArrayIkkatsuAdress2(IntOrderNo) = Trim(StrZenChoikiName & Space(1)) & Trim(StrZenBanti & Space(1))
                            StrArrayIkkatsuAdress3(IntOrderNo) = Trim(StrZenBill & Space(1)) & Trim(StrZenRoom & Space(1))
                        End If

                    End If

                    ' Notes come from the first order of the bill-to code only. The staff name and
                    ' code are deliberately blank and 0 on batch invoices.
                    StrArrayIkkatsuMemo(IntOrderNo) = dRd.Item("Notes").ToString
                    StrArrayIkkatsuStaffNm(IntOrderNo) = vbNullString
                    IntArrayIkkatsuStaffCd(IntOrderNo) = 0

                    StrArrayIkkatsuHanbaikbn(IntOrderNo) = ComMjComboBox.P_TransComboConst_HanbaiKbn(dRd("HanbaiKbn").ToString) & ""


                    ' Previous billed amount for the bill-to code, via
                    ' P_GetTransDtUrikakeDataKonKaiSeikyuKin. CDbl throws if the returned value is
                    ' not numeric, which stops the whole run with the reader still open.
                    DblArrayIkkatsuZenkai(IntOrderNo) = CDbl(MjComTranslator.P_GetTransDtUrikakeDataKonKaiSeikyuKin _
                                        (StrArrayIkkatsuBillingCd(IntOrderNo)))         ' IN

                    Dim StrArrayNyukinNo() As String
                    Dim IntArrayNyukinCnt() As Integer
                    Dim StrArrayNyukinDelNo() As String
                    Dim IntArrayNyukinBlcNoSub() As Integer

                    ReDim StrArrayNyukinNo(0)
                    ReDim IntArrayNyukinCnt(0)
                    ReDim StrArrayNyukinDelNo(0)
                    ReDim IntArrayNyukinBlcNoSub(0)

                    ' Returns the payments total for the closing date, passed as its three parts
                    ' plus the payment date. By reference it fills four 1-based arrays: payment
                    ' numbers with their counts, and payment numbers to delete with their
                    ' sub-block numbers. Each array starts at size 0, so UBound 0 means none.
                    DblArrayIkkatsuNyukin(IntOrderNo) = MjComTranslator.P_GetTransDtUrikakeNyukinSumOutIndexShimeDay _
                                        (StrArrayIkkatsuBillingCd(IntOrderNo), _
                                         StrTargetYYYY, StrTargetMM, StrTargetDD, _
                                         InStrNyukinYYYYMMDD, _
                                         StrArrayNyukinNo, IntArrayNyukinCnt, _
                                         StrArrayNyukinDelNo, IntArrayNyukinBlcNoSub)  'OUT

                    '---入金追加データ用伝票番号インデックス設定処理
                    If UBound(StrArrayNyukinNo) > 0 Then
                        ' Each added entry has the form "billing code<TAB>payment
                        ' number<TAB>count", appended after the entries of earlier bill-to codes.
                        ' For example, code 1001 with two payments yields two lines that both
                        ' start with 1001.
                        For IntCnt = 1 To UBound(StrArrayNyukinNo)

                            IntNyukinAddCnt = IntNyukinAddCnt + 1
                            ReDim Preserve OutStrNyukinAddTableIndex(IntNyukinAddCnt)
                            OutStrNyukinAddTableIndex(IntNyukinAddCnt) = StrArrayIkkatsuBillingCd(IntOrderNo) & vbTab & _
                                                                StrArrayNyukinNo(IntCnt) & vbTab & _
                                                                CStr(IntArrayNyukinCnt(IntCnt))

                        Next
                    End If

                    '---入金削除データ用伝票番号インデックス設定処理
                    If UBound(StrArrayNyukinDelNo) > 0 Then
                        ' Delete entries use the same layout, with the sub-block number in the
                        ' third field.
                        For IntCnt = 1 To UBound(StrArrayNyukinDelNo)

                            IntNyukinDelCnt = IntNyukinDelCnt + 1
                            ReDim Preserve OutStrNyukinDelTableIndex(IntNyukinDelCnt)
                            OutStrNyukinDelTableIndex(IntNyukinDelCnt) = StrArrayIkkatsuBillingCd(IntOrderNo) & vbTab & _
                                                                StrArrayNyukinDelNo(IntCnt) & vbTab & _
                                                                CStr(IntArrayNyukinBlcNoSub(IntCnt))

                        Next
                    End If

                    DblArrayIkkatsuZan(IntOrderNo) = DblArrayIkkatsuZenkai(IntOrderNo) - _
                                                    DblArrayIkkatsuNyukin(IntOrderNo)

                    ' Sales, tax and the invoice total start at zero and are accumulated once per
                    ' order in the block after the line loop.
                    DblArrayIkkatsuUri(IntOrderNo) = 0
                    DblArrayIkkatsuSeikyuKin(IntOrderNo) = 0
                    DblArrayIkkatsuTax(IntOrderNo) = 0

                    ' Pointing IntBillCodeIndex at the new slot lets the first order's totals go
                    ' to the header just created, the same way later orders reach it through the
                    ' search.
                    IntBillCodeIndex = IntOrderNo

                End If


                ' This is the order's first printed row. It later receives the first segment of
                ' the heading text, and for summary member types also its price, quantity and
                ' unit.
                IntIkkatsuSubCnt = IntIkkatsuSubCnt + 1
                ReDim Preserve StrArrayIkkatsuBillCdSub(IntIkkatsuSubCnt)
                ReDim Preserve IntArrayIkkatsuIndexMain(IntIkkatsuSubCnt)
                ReDim Preserve IntArrayIkkatsuIndexSub(IntIkkatsuSubCnt)
                ReDim Preserve IntArrayIkkatsuOrderNo(IntIkkatsuSubCnt)
                ReDim Preserve StrArrayIkkatsuGrp1(IntIkkatsuSubCnt)
                ReDim Preserve StrArrayIkkatsuGrp2(IntIkkatsuSubCnt)
                ReDim Preserve StrArrayIkkatsuGrp3(IntIkkatsuSubCnt)
                ReDim Preserve StrArrayIkkatsuGrp4(IntIkkatsuSubCnt)
                ReDim Preserve StrArrayIkkatsuHINMEI(IntIkkatsuSubCnt)
                ReDim Preserve StrArrayIkkatsuPrice(IntIkkatsuSubCnt)
                ReDim Preserve StrArrayIkkatsuSuuryou(IntIkkatsuSubCnt)
                ReDim Preserve StrArrayIkkatsuTANI(IntIkkatsuSubCnt)
                ReDim Preserve StrArrayIkkatsuBuhinMny(IntIkkatsuSubCnt)
                ReDim Preserve StrArrayIkkatsuGijutsuMny(IntIkkatsuSubCnt)
                ReDim Preserve StrArrayIkkatsuShohiMny(IntIkkatsuSubCnt)
                ReDim Preserve StrArrayIkkatsuTax(IntIkkatsuSubCnt)
                ReDim Preserve DblArrayIkkatsuKazeiMny(IntIkkatsuSubCnt)
                ReDim Preserve DblArrayIkkatsuNebiki(IntIkkatsuSubCnt)
                ReDim Preserve DblArrayIkkatsuHikazeiMny(IntIkkatsuSubCnt)
                ReDim Preserve DblArrayIkkatsuShohizeiMny(IntIkkatsuSubCnt)
                ReDim Preserve StrArrayIkkatsuTaxType(IntIkkatsuSubCnt)
                ReDim Preserve DblArrayIkkatsuTaxRateSP(IntIkkatsuSubCnt)
                ReDim Preserve DblArrayIkkatsuSeikyuMem(IntIkkatsuSubCnt)
                ReDim Preserve DblArrayIkkatsuNyukinMem(IntIkkatsuSubCnt)
                ReDim Preserve StrArrayIkkatsuDateSaled(IntIkkatsuSubCnt)


                StrArrayIkkatsuBillCdSub(IntIkkatsuSubCnt) = dRd.Item("BILL_CD").ToString
                ' CInt of the order number throws on a non-numeric or oversized value.
                IntArrayIkkatsuOrderNo(IntIkkatsuSubCnt) = CInt(dRd.Item("OrderNo").ToString)

                ' One entry per order, not per printed line, so the caller receives every order
                ' number that went into the invoices.
                IntIkkatsuMainCnt = IntIkkatsuMainCnt + 1
                ReDim Preserve OutStrOrderTableIndex(IntIkkatsuMainCnt)
                OutStrOrderTableIndex(IntIkkatsuMainCnt) = dRd.Item("OrderNo").ToString

                StrArrayIkkatsuDateSaled(IntIkkatsuSubCnt) = dRd.Item("DateSaled").ToString
                ' The main index always equals the row's own position and the sub index is always
                ' 1. Both are written out for every row, including wrapped continuations.
                IntArrayIkkatsuIndexMain(IntIkkatsuSubCnt) = IntIkkatsuSubCnt
                IntArrayIkkatsuIndexSub(IntIkkatsuSubCnt) = 1
                ' CDbl of an empty string throws, so an order with a Null taxable or non-taxable
                ' total stops the run here.
                DblArrayIkkatsuKazeiMny(IntIkkatsuSubCnt) = CDbl(dRd.Item("TotalKazeiTaishoGaku").ToString)
                DblArrayIkkatsuHikazeiMny(IntIkkatsuSubCnt) = CDbl(dRd.Item("TotalHikazeiTaishoGaku").ToString)
                ' The discount is fixed at 0, so it adds nothing to any of the four amount
                ' formulas below.
                DblArrayIkkatsuNebiki(IntIkkatsuSubCnt) = 0

                DblArrayIkkatsuTaxRateSP(IntIkkatsuSubCnt) = CDbl(dRd.Item("TaxRitsuMain").ToString)


                '2013.03.01 消費税計算処理
                ''消費税　計算
                If IntTaxKbnTmpMain = 0 Then

                    If dRd.Item("TaxKbn").ToString = "0" Then
                        '外税の時
                        DblArrayIkkatsuSeikyuMem(IntIkkatsuSubCnt) = _
                                    DblArrayIkkatsuKazeiMny(IntIkkatsuSubCnt) + _
                                    DblArrayIkkatsuHikazeiMny(IntIkkatsuSubCnt) + _
                                    DblArrayIkkatsuNebiki(IntIkkatsuSubCnt)

                        DblCalcKingkuTmp = DblArrayIkkatsuSeikyuMem(IntIkkatsuSubCnt)

                        DblArrayIkkatsuShohizeiMny(IntIkkatsuSubCnt) = CDbl(dRd.Item("TotalTaxGaku").ToString)

                        DblCalcShohiZeiTmp = DblArrayIkkatsuShohizeiMny(IntIkkatsuSubCnt)

                        StrArrayIkkatsuTaxType(IntIkkatsuSubCnt) = "外税"

                    Else
                        '内税の時
                        DblArrayIkkatsuSeikyuMem(IntIkkatsuSubCnt) = _
                                    DblArrayIkkatsuKazeiMny(IntIkkatsuSubCnt) + _
                                    DblArrayIkkatsuHikazeiMny(IntIkkatsuSubCnt) + _
                                    DblArrayIkkatsuNebiki(IntIkkatsuSubCnt) - _
                                    CDbl(dRd.Item("TotalTaxGaku").ToString)

                        DblCalcKingkuTmp = DblArrayIkkatsuSeikyuMem(IntIkkatsuSubCnt)

                        DblArrayIkkatsuShohizeiMny(IntIkkatsuSubCnt) = CDbl(dRd.Item("TotalTaxGaku").ToString)

                        DblCalcShohiZeiTmp = DblArrayIkkatsuShohizeiMny(IntIkkatsuSubCnt)
                        StrArrayIkkatsuTaxType(IntIkkatsuSubCnt) = "内税"

                    End If

                Else
                    '内税計算処理
                    ''消費税　計算
                    If dRd.Item("TaxKbn").ToString = "0" Then
                        '外税の時
                        DblArrayIkkatsuSeikyuMem(IntIkkatsuSubCnt) = _
                                    DblArrayIkkatsuKazeiMny(IntIkkatsuSubCnt) + _
                                    DblArrayIkkatsuHikazeiMny(IntIkkatsuSubCnt) + _
                                    DblArrayIkkatsuNebiki(IntIkkatsuSubCnt) + _
                                    CDbl(dRd.Item("TotalTaxGaku").ToString)

                        DblCalcKingkuTmp = DblArrayIkkatsuSeikyuMem(IntIkkatsuSubCnt)

                        DblArrayIkkatsuShohizeiMny(IntIkkatsuSubCnt) = CDbl(dRd.Item("TotalTaxGaku").ToString)

                        DblCalcShohiZeiTmp = DblArrayIkkatsuShohizeiMny(IntIkkatsuSubCnt)
                        StrArrayIkkatsuTaxType(IntIkkatsuSubCnt) = "外税"

                    Else

                        DblArrayIkkatsuSeikyuMem(IntIkkatsuSubCnt) = _
                                    DblArrayIkkatsuKazeiMny(IntIkkatsuSubCnt) + _
                                    DblArrayIkkatsuHikazeiMny(IntIkkatsuSubCnt) + _
                                    DblArrayIkkatsuNebiki(IntIkkatsuSubCnt)

                        DblCalcKingkuTmp = DblArrayIkkatsuSeikyuMem(IntIkkatsuSubCnt)
                        DblArrayIkkatsuShohizeiMny(IntIkkatsuSubCnt) = CDbl(dRd.Item("TotalTaxGaku").ToString)
                        DblCalcShohiZeiTmp = DblArrayIkkatsuShohizeiMny(IntIkkatsuSubCnt)
                        StrArrayIkkatsuTaxType(IntIkkatsuSubCnt) = "内税"
                    End If
                End If

                '請求金額を単価に書込む
                If InIntMemberType = 1 Or InIntMemberType = 3 Then
                    StrArrayIkkatsuPrice(IntIkkatsuSubCnt) = MjComStringProc.P_NumFormatVB(DblArrayIkkatsuSeikyuMem(IntIkkatsuSubCnt), "#,###")
                    StrArrayIkkatsuSuuryou(IntIkkatsuSubCnt) = "1"
                    StrArrayIkkatsuTANI(IntIkkatsuSubCnt) = "式"
                Else
                    StrArrayIkkatsuPrice(IntIkkatsuSubCnt) = ""
                    StrArrayIkkatsuSuuryou(IntIkkatsuSubCnt) = ""
                    StrArrayIkkatsuTANI(IntIkkatsuSubCnt) = ""
                End If
                StrArrayIkkatsuTax(IntIkkatsuSubCnt) = ""


                ' The item arrays are reset per order to a single slot 0, which holds the heading
                ' text. Without the reset, a summary-type order would reprint the previous order's
                ' items.
                IntSyouhinCnt = 0
                ReDim StrPlusSyouhinmei(IntSyouhinCnt)
                ReDim StrPlusSyouhinmei_Price(IntSyouhinCnt)
                ReDim StrPlusSyouhinmei_Suury(IntSyouhinCnt)
                ReDim StrPlusSyouhinmei_Tani(IntSyouhinCnt)
                ReDim StrPlusSyouhinmei_Kingaku(IntSyouhinCnt)
                ReDim StrPlusSyouhinmei_Tax(IntSyouhinCnt)


                ' The summary heading reads "[sale date][No.order]" followed by tax figures. For
                ' example, under kind 0 a tax-exclusive order with taxable 10,000, tax 1,000 and
                ' no non-taxable amount becomes "[date][No.123] [課税計:10,000] [消費税:1,000]". The
                ' non-taxable part is added only when it is not zero.
                If InIntMemberType = 1 Or InIntMemberType = 3 Then
                    StrPlusSyouhinmei(IntSyouhinCnt) = "[" & MjComStringProc.P_DateFormat2(StrArrayIkkatsuDateSaled(IntIkkatsuSubCnt), 1) & "][No." & CStr(IntArrayIkkatsuOrderNo(IntIkkatsuSubCnt)) & "]"

                    If IntTaxKbnTmpMain = 0 Then

                        If dRd.Item("TaxKbn").ToString = "0" Then

                            StrPlusSyouhinmei(IntSyouhinCnt) = _
                                StrPlusSyouhinmei(IntSyouhinCnt) & " " & _
                                "[課税計:" & MjComStringProc.P_NumFormatVB(DblArrayIkkatsuKazeiMny(IntIkkatsuSubCnt).ToString, "#,##0") & "]"

                            StrPlusSyouhinmei(IntSyouhinCnt) = _
                                StrPlusSyouhinmei(IntSyouhinCnt) & " " & _
                                "[消費税:" & MjComStringProc.P_NumFormatVB(DblArrayIkkatsuShohizeiMny(IntIkkatsuSubCnt).ToString, "#,##0") & "]"

                            If DblArrayIkkatsuHikazeiMny(IntIkkatsuSubCnt) <> 0 Then
                                StrPlusSyouhinmei(IntSyouhinCnt) = _
                                    StrPlusSyouhinmei(IntSyouhinCnt) & " " & _
                                    "[非課税:" & MjComStringProc.P_NumFormatVB(DblArrayIkkatsuHikazeiMny(IntIkkatsuSubCnt).ToString, "#,##0") & "]"

                            End If

                        Else

                            ' For a tax-inclusive order under kind 0, the taxable figure is shown
                            ' with the tax removed (11,000 − 1,000 = 10,000), so both order types
                            ' show a tax-excluded taxable total.
                            StrPlusSyouhinmei(IntSyouhinCnt) = _
                                StrPlusSyouhinmei(IntSyouhinCnt) & " " & _
                                "[課税計:" & MjComStringProc.P_NumFormatVB((DblArrayIkkatsuKazeiMny(IntIkkatsuSubCnt) - _
                                                        DblArrayIkkatsuShohizeiMny(IntIkkatsuSubCnt)).ToString, "#,##0") & "]"

                            StrPlusSyouhinmei(IntSyouhinCnt) = _
                                StrPlusSyouhinmei(IntSyouhinCnt) & " " & _
                                "[消費税:" & MjComStringProc.P_NumFormatVB(DblArrayIkkatsuShohizeiMny(IntIkkatsuSubCnt).ToString, "#,##0") & "]"
                            If DblArrayIkkatsuHikazeiMny(IntIkkatsuSubCnt) <> 0 Then
                                StrPlusSyouhinmei(IntSyouhinCnt) = _
                                    StrPlusSyouhinmei(IntSyouhinCnt) & " " & _
                                    "[非課税:" & MjComStringProc.P_NumFormatVB(DblArrayIkkatsuHikazeiMny(IntIkkatsuSubCnt).ToString, "#,##0") & "]"
                            End If
                        End If

                    Else     '内税
                        If dRd.Item("TaxKbn").ToString = "0" Then
                            ' For a tax-exclusive order under a tax-included kind, tax is added
                            ' (10,000 + 1,000 = 11,000), so both order types show a tax-included
                            ' taxable total.
                            StrPlusSyouhinmei(IntSyouhinCnt) = _
                                StrPlusSyouhinmei(IntSyouhinCnt) & " " & _
                                "[税込計:" & MjComStringProc.P_NumFormatVB((DblArrayIkkatsuKazeiMny(IntIkkatsuSubCnt) + _
                                                        DblArrayIkkatsuShohizeiMny(IntIkkatsuSubCnt)).ToString, "#,##0") & "]"

                            StrPlusSyouhinmei(IntSyouhinCnt) = _
                                StrPlusSyouhinmei(IntSyouhinCnt) & " " & _
                                "[内税額:" & MjComStringProc.P_NumFormatVB(DblArrayIkkatsuShohizeiMny(IntIkkatsuSubCnt).ToString, "#,##0") & "]"
                            If DblArrayIkkatsuHikazeiMny(IntIkkatsuSubCnt) <> 0 Then
                                StrPlusSyouhinmei(IntSyouhinCnt) = _
                                    StrPlusSyouhinmei(IntSyouhinCnt) & " " & _
                                    "[非課税:" & MjComStringProc.P_NumFormatVB(DblArrayIkkatsuHikazeiMny(IntIkkatsuSubCnt).ToString, "#,##0") & "]"

                            End If
                        Else
                            StrPlusSyouhinmei(IntSyouhinCnt) = _
                                StrPlusSyouhinmei(IntSyouhinCnt) & " " & _
                                "[税込計:" & MjComStringProc.P_NumFormatVB(DblArrayIkkatsuKazeiMny(IntIkkatsuSubCnt).ToString, "#,##0") & "]"

                            StrPlusSyouhinmei(IntSyouhinCnt) = _
                                StrPlusSyouhinmei(IntSyouhinCnt) & " " & _
                                "[内税額:" & MjComStringProc.P_NumFormatVB(DblArrayIkkatsuShohizeiMny(IntIkkatsuSubCnt).ToString, "#,##0") & "]"
                            If DblArrayIkkatsuHikazeiMny(IntIkkatsuSubCnt) <> 0 Then
                                StrPlusSyouhinmei(IntSyouhinCnt) = _
                                    StrPlusSyouhinmei(IntSyouhinCnt) & " " & _
                                    "[非課税:" & MjComStringProc.P_NumFormatVB(DblArrayIkkatsuHikazeiMny(IntIkkatsuSubCnt).ToString, "#,##0") & "]"

                            End If
                        End If
                    End If

                    ' Member type 1 also appends a heading text after vbCrLf: the order's
                    ' YobiText1 when it is not blank, otherwise the value from
                    ' P_GetTransDtOrderMemHeadString for the order number. The line break splits
                    ' it into its own printed piece in the loop below.
                    If InIntMemberType = 1 Then
                        '2011.01.25 ADD HEADSTRING
                        If Trim(dRd.Item("HeadString").ToString & Space(1)) <> vbNullString Then
                            StrPlusSyouhinmei(IntSyouhinCnt) = _
                                StrPlusSyouhinmei(IntSyouhinCnt) & vbCrLf & _
                                Trim(dRd.Item("HeadString").ToString & Space(1))
                        Else
                            StrPlusSyouhinmei(IntSyouhinCnt) = _
                                StrPlusSyouhinmei(IntSyouhinCnt) & vbCrLf & _
                                MjComTranslator.P_GetTransDtOrderMemHeadString(IntArrayIkkatsuOrderNo(IntIkkatsuSubCnt))

                        End If
                    End If

                Else
                    ' For full-detail member types, the item arrays are read afterwards from index
                    ' 1 as the order's item lines. The order amount computed above is passed in
                    ' together with the order's tax kind, rate and rounding mode.
                    IntPlusHinmeiCount = P_GetFullMemberForIkkatsu(IntArrayIkkatsuOrderNo(IntIkkatsuSubCnt).ToString, _
                                IntTaxKbnTmpMain, _
                                CInt(dRd.Item("TaxKbn").ToString), _
                                CDbl(dRd.Item("TaxRitsuMain").ToString), _
                                CInt(dRd.Item("TaxHasuShori").ToString), _
                                DblArrayIkkatsuSeikyuMem(IntIkkatsuSubCnt), _
                                StrPlusSyouhinmei, _
                                StrPlusSyouhinmei_Price, _
                                StrPlusSyouhinmei_Suury, _
                                StrPlusSyouhinmei_Tani, _
                                StrPlusSyouhinmei_Kingaku, _
                                StrPlusSyouhinmei_Tax _
                                )
                    ' Slot 0 is replaced with the heading "[sale date] [No.order] [合計：amount円] ※
                    ' 以下明細 ※". The amount printed is the order amount computed above.
                    StrPlusSyouhinmei(0) = "[" & MjComStringProc.P_DateFormat2(StrArrayIkkatsuDateSaled(IntIkkatsuSubCnt), 1) & "]" & Space(3) & "[No." & CStr(IntArrayIkkatsuOrderNo(IntIkkatsuSubCnt)) & "]" & Space(3) & "[合計：" & MjComStringProc.P_NumFormatVB(DblArrayIkkatsuSeikyuMem(IntIkkatsuSubCnt).ToString, "#,##0") & "円]" & Space(3) & "※　以下明細　※"
                    DblArrayIkkatsuSeikyuMem(IntIkkatsuSubCnt) = 0
                End If


                ' Each text entry is split at carriage returns and then stripped of CR and LF. For
                ' example, "A" & vbCrLf & "B" splits into "A" and vbLf & "B", which become "A" and
                ' "B", each printed as its own piece.
                For IntSyouhinCnt = 0 To UBound(StrPlusSyouhinmei)
                    StrPlusSyouhinmei_cr_lf = (StrPlusSyouhinmei(IntSyouhinCnt) & "").Split(ControlChars.Cr)
                    For IntPlusLine = 0 To UBound(StrPlusSyouhinmei_cr_lf)
                        StrPlusSyouhinmei_cr_lf(IntPlusLine) = StrPlusSyouhinmei_cr_lf(IntPlusLine).Replace(vbCr, "")
                        StrPlusSyouhinmei_cr_lf(IntPlusLine) = StrPlusSyouhinmei_cr_lf(IntPlusLine).Replace(vbLf, "")
                    Next

                    For IntPlusLine = 0 To UBound(StrPlusSyouhinmei_cr_lf)

                        ' Wrapping starts by trying the whole piece. An empty piece gives one
                        ' empty segment, so a blank line is still printed.
                        lngmoji = 0
                        lngCheck = StrPlusSyouhinmei_cr_lf(IntPlusLine).Length
                        lngMojiMax = lngCheck
                        lngNow = 0
                        lngLine = 0
                        intCount3 = 0
                        ReDim StrArrayHinmeiLine(intCount3)
                        If IntPlusLine > 0 Or IntSyouhinCnt > 0 Then


                            IntIkkatsuSubCnt = IntIkkatsuSubCnt + 1
                            ReDim Preserve StrArrayIkkatsuBillCdSub(IntIkkatsuSubCnt)
                            ReDim Preserve IntArrayIkkatsuIndexMain(IntIkkatsuSubCnt)
                            ReDim Preserve IntArrayIkkatsuIndexSub(IntIkkatsuSubCnt)
                            ReDim Preserve IntArrayIkkatsuOrderNo(IntIkkatsuSubCnt)
                            ReDim Preserve StrArrayIkkatsuGrp1(IntIkkatsuSubCnt)
                            ReDim Preserve StrArrayIkkatsuGrp2(IntIkkatsuSubCnt)
                            ReDim Preserve StrArrayIkkatsuGrp3(IntIkkatsuSubCnt)
                            ReDim Preserve StrArrayIkkatsuGrp4(IntIkkatsuSubCnt)
                            ReDim Preserve StrArrayIkkatsuHINMEI(IntIkkatsuSubCnt)
                            ReDim Preserve StrArrayIkkatsuPrice(IntIkkatsuSubCnt)
                            ReDim Preserve StrArrayIkkatsuSuuryou(IntIkkatsuSubCnt)
                            ReDim Preserve StrArrayIkkatsuTANI(IntIkkatsuSubCnt)
                            ReDim Preserve StrArrayIkkatsuBuhinMny(IntIkkatsuSubCnt)
                            ReDim Preserve StrArrayIkkatsuGijutsuMny(IntIkkatsuSubCnt)
                            ReDim Preserve StrArrayIkkatsuShohiMny(IntIkkatsuSubCnt)
                            ReDim Preserve StrArrayIkkatsuTax(IntIkkatsuSubCnt)
                            ReDim Preserve DblArrayIkkatsuKazeiMny(IntIkkatsuSubCnt)
                            ReDim Preserve DblArrayIkkatsuNebiki(IntIkkatsuSubCnt)
                            ReDim Preserve DblArrayIkkatsuHikazeiMny(IntIkkatsuSubCnt)
                            ReDim Preserve DblArrayIkkatsuShohizeiMny(IntIkkatsuSubCnt)
                            ReDim Preserve StrArrayIkkatsuTaxType(IntIkkatsuSubCnt)
                            ReDim Preserve DblArrayIkkatsuTaxRateSP(IntIkkatsuSubCnt)
                            ReDim Preserve DblArrayIkkatsuSeikyuMem(IntIkkatsuSubCnt)
                            ReDim Preserve DblArrayIkkatsuNyukinMem(IntIkkatsuSubCnt)
                            ReDim Preserve StrArrayIkkatsuDateSaled(IntIkkatsuSubCnt)


                            StrArrayIkkatsuBillCdSub(IntIkkatsuSubCnt) = dRd.Item("BILL_CD").ToString
                            IntArrayIkkatsuOrderNo(IntIkkatsuSubCnt) = CInt(dRd.Item("OrderNo").ToString)
                            StrArrayIkkatsuDateSaled(IntIkkatsuSubCnt) = Chr(27)

                            IntArrayIkkatsuIndexMain(IntIkkatsuSubCnt) = IntIkkatsuSubCnt
                            IntArrayIkkatsuIndexSub(IntIkkatsuSubCnt) = 1

                            StrArrayIkkatsuSuuryou(IntIkkatsuSubCnt) = ""

                            StrArrayIkkatsuPrice(IntIkkatsuSubCnt) = ""

                            DblArrayIkkatsuKazeiMny(IntIkkatsuSubCnt) = 0
                            DblArrayIkkatsuNebiki(IntIkkatsuSubCnt) = 0
                            DblArrayIkkatsuHikazeiMny(IntIkkatsuSubCnt) = 0
                            DblArrayIkkatsuShohizeiMny(IntIkkatsuSubCnt) = 0
                            DblArrayIkkatsuTaxRateSP(IntIkkatsuSubCnt) = 0
                            DblArrayIkkatsuSeikyuMem(IntIkkatsuSubCnt) = 0
                        End If

                        BlnEndFlg = False

                        BlnLoopFlg2 = False

                        ' Each pass measures the candidate segment with
                        ' MjComPrinter.P_GetNeedPrintWidthTextVer in font ObjCnStrFontNameCP8Seibi
                        ' at size "9". It keeps the segment if it fits in DblWidthMaxAll and
                        ' otherwise shortens the candidate, until the whole piece has been
                        ' consumed.
                        Do Until BlnEndFlg = True

                            '印字行長さ計算
                            If IntPlusLine = 0 And intCount3 = 0 Then
                                ' Only the very first segment of a piece is measured and stored
                                ' without indent. Later segments of the same piece, and segments
                                ' of later pieces, are measured and stored with two leading
                                ' spaces, so the indent counts against the width.
                                DblNeedPrintWidth = _
                                    MjComPrinter.P_GetNeedPrintWidthTextVer( _
                                                ObjCnStrFontNameCP8Seibi, "9", _
                                                StrPlusSyouhinmei_cr_lf(IntPlusLine).Substring(lngmoji, lngCheck))
                            Else
                                DblNeedPrintWidth = _
                                    MjComPrinter.P_GetNeedPrintWidthTextVer( _
                                                ObjCnStrFontNameCP8Seibi, "9", _
                                                Space(2) & StrPlusSyouhinmei_cr_lf(IntPlusLine).Substring(lngmoji, lngCheck))
                            End If

                            If DblWidthMaxAll >= DblNeedPrintWidth Then
                                StrArrayHinmeiLine(intCount3) = StrPlusSyouhinmei_cr_lf(IntPlusLine).Substring(lngmoji, lngCheck)

                                If IntPlusLine = 0 And intCount3 = 0 Then
                                    StrArrayHinmeiLine(intCount3) = StrPlusSyouhinmei_cr_lf(IntPlusLine).Substring(lngmoji, lngCheck)
                                Else
                                    StrArrayHinmeiLine(intCount3) = Space(2) & StrPlusSyouhinmei_cr_lf(IntPlusLine).Substring(lngmoji, lngCheck)
                                End If

                                ' After a fitting segment, the next attempt starts right after it
                                ' and tries all remaining characters. For example, a 100-character
                                ' piece that fits at 45 tries 55 next.
                                lngNow = lngNow + lngCheck
                                If lngNow >= lngMojiMax Then
                                    BlnLoopFlg2 = True
                                    BlnEndFlg = True
                                Else
                                    lngmoji = lngNow
                                    lngCheck = lngMojiMax - lngNow

                                    intCount3 = intCount3 + 1
                                    ReDim Preserve StrArrayHinmeiLine(intCount3)
                                End If

                            Else
                                ' A candidate longer than 60 is cut straight to 60, then shortened
                                ' one character per pass. For example, a 100-character piece whose
                                ' first 45 characters fit is tried at 100, 60, 59, and so on down
                                ' to 45.
                                If lngCheck > 60 Then
                                    lngCheck = 60
                                Else
                                    lngCheck = lngCheck - 1
                                End If

                            End If
                        Loop

                        ' Segment 0 goes into the row that is current at this point. Every further
                        ' segment gets a new row with blank price, quantity and unit and zero
                        ' amounts, so a wrapped line never repeats an amount.
                        For IntCntLine = 0 To UBound(StrArrayHinmeiLine)
                            If IntCntLine > 0 Then


                                IntIkkatsuSubCnt = IntIkkatsuSubCnt + 1
                                ReDim Preserve StrArrayIkkatsuBillCdSub(IntIkkatsuSubCnt)
                                ReDim Preserve IntArrayIkkatsuIndexMain(IntIkkatsuSubCnt)
                                ReDim Preserve IntArrayIkkatsuIndexSub(IntIkkatsuSubCnt)
                                ReDim Preserve IntArrayIkkatsuOrderNo(IntIkkatsuSubCnt)
                                ReDim Preserve StrArrayIkkatsuGrp1(IntIkkatsuSubCnt)
                                ReDim Preserve StrArrayIkkatsuGrp2(IntIkkatsuSubCnt)
                                ReDim Preserve StrArrayIkkatsuGrp3(IntIkkatsuSubCnt)
                                ReDim Preserve StrArrayIkkatsuGrp4(IntIkkatsuSubCnt)
                                ReDim Preserve StrArrayIkkatsuHINMEI(IntIkkatsuSubCnt)
                                ReDim Preserve StrArrayIkkatsuPrice(IntIkkatsuSubCnt)
                                ReDim Preserve StrArrayIkkatsuSuuryou(IntIkkatsuSubCnt)
                                ReDim Preserve StrArrayIkkatsuTANI(IntIkkatsuSubCnt)
                                ReDim Preserve StrArrayIkkatsuBuhinMny(IntIkkatsuSubCnt)
                                ReDim Preserve StrArrayIkkatsuGijutsuMny(IntIkkatsuSubCnt)
                                ReDim Preserve StrArrayIkkatsuShohiMny(IntIkkatsuSubCnt)
                                ReDim Preserve StrArrayIkkatsuTax(IntIkkatsuSubCnt)
                                ReDim Preserve DblArrayIkkatsuKazeiMny(IntIkkatsuSubCnt)
                                ReDim Preserve DblArrayIkkatsuNebiki(IntIkkatsuSubCnt)
                                ReDim Preserve DblArrayIkkatsuHikazeiMny(IntIkkatsuSubCnt)
                                ReDim Preserve DblArrayIkkatsuShohizeiMny(IntIkkatsuSubCnt)
                                ReDim Preserve StrArrayIkkatsuTaxType(IntIkkatsuSubCnt)
                                ReDim Preserve DblArrayIkkatsuTaxRateSP(IntIkkatsuSubCnt)
                                ReDim Preserve DblArrayIkkatsuSeikyuMem(IntIkkatsuSubCnt)
                                ReDim Preserve DblArrayIkkatsuNyukinMem(IntIkkatsuSubCnt)
                                ReDim Preserve StrArrayIkkatsuDateSaled(IntIkkatsuSubCnt)


                                StrArrayIkkatsuBillCdSub(IntIkkatsuSubCnt) = dRd.Item("BILL_CD").ToString
                                IntArrayIkkatsuOrderNo(IntIkkatsuSubCnt) = CInt(dRd.Item("OrderNo").ToString)

                                StrArrayIkkatsuDateSaled(IntIkkatsuSubCnt) = Chr(27)

                                IntArrayIkkatsuIndexMain(IntIkkatsuSubCnt) = IntIkkatsuSubCnt
                                IntArrayIkkatsuIndexSub(IntIkkatsuSubCnt) = 1

                                StrArrayIkkatsuSuuryou(IntIkkatsuSubCnt) = ""

                                StrArrayIkkatsuPrice(IntIkkatsuSubCnt) = ""

                                StrArrayIkkatsuTANI(IntIkkatsuSubCnt) = ""

                                DblArrayIkkatsuKazeiMny(IntIkkatsuSubCnt) = 0
                                DblArrayIkkatsuNebiki(IntIkkatsuSubCnt) = 0
                                DblArrayIkkatsuHikazeiMny(IntIkkatsuSubCnt) = 0
                                DblArrayIkkatsuShohizeiMny(IntIkkatsuSubCnt) = 0
                                DblArrayIkkatsuTaxRateSP(IntIkkatsuSubCnt) = 0
                                DblArrayIkkatsuSeikyuMem(IntIkkatsuSubCnt) = 0
                            End If

                            ' Only the first segment of the first piece of an item entry gets the
                            ' item's price, quantity, unit, tax mark, amount and real sale date.
                            ' Its continuation rows stay blank.
                            If IntSyouhinCnt <> 0 Then
                                If IntCntLine = 0 Then
                                    If IntPlusLine = 0 Then

                                        StrArrayIkkatsuPrice(IntIkkatsuSubCnt) = MjComStringProc.P_NumFormatVB(StrPlusSyouhinmei_Price(IntSyouhinCnt), "#,###")
                                        StrArrayIkkatsuSuuryou(IntIkkatsuSubCnt) = StrPlusSyouhinmei_Suury(IntSyouhinCnt) & ""
                                        StrArrayIkkatsuTANI(IntIkkatsuSubCnt) = StrPlusSyouhinmei_Tani(IntSyouhinCnt)
                                        StrArrayIkkatsuTax(IntIkkatsuSubCnt) = StrPlusSyouhinmei_Tax(IntSyouhinCnt)
                                        ' CDbl throws if the item amount string is empty or not
                                        ' numeric.
                                        DblArrayIkkatsuSeikyuMem(IntIkkatsuSubCnt) = CDbl(StrPlusSyouhinmei_Kingaku(IntSyouhinCnt))

                                        StrArrayIkkatsuDateSaled(IntIkkatsuSubCnt) = dRd.Item("DateSaled").ToString
                                    End If
                                End If

                            End If

                            StrArrayIkkatsuHINMEI(IntIkkatsuSubCnt) = StrArrayHinmeiLine(IntCntLine)


                        Next
                        ' Runs once per order, on its heading entry, so each order's amount and
                        ' tax are added exactly once to its bill-to header. The invoice total is
                        ' recomputed after every order, so the value left after the last order is
                        ' the final one.
                        If IntSyouhinCnt = 0 And IntPlusLine = 0 Then
                            DblArrayIkkatsuUri(IntBillCodeIndex) = DblArrayIkkatsuUri(IntBillCodeIndex) + _
                                            DblCalcKingkuTmp

                            DblArrayIkkatsuTax(IntBillCodeIndex) = DblArrayIkkatsuTax(IntBillCodeIndex) + _
                                            DblCalcShohiZeiTmp

                            ' Under kind 0 the total is sales + tax + carried balance; otherwise
                            ' amounts already include tax. For example, with a carried balance of
                            ' 20,000 and orders of 10,000 + 1,000 tax and 5,000 + 500 tax, the
                            ' total is 15,000 + 1,500 + 20,000 = 36,500. The same orders in
                            ' tax-included form give 16,500 + 20,000 = 36,500.
                            If IntTaxKbnTmpMain = 0 Then
                                DblArrayIkkatsuSeikyuKin(IntBillCodeIndex) = _
                                                            DblArrayIkkatsuUri(IntBillCodeIndex) + _
                                                            DblArrayIkkatsuTax(IntBillCodeIndex) + _
                                                            DblArrayIkkatsuZan(IntBillCodeIndex)
                            Else
                                DblArrayIkkatsuSeikyuKin(IntBillCodeIndex) = _
                                                            DblArrayIkkatsuUri(IntBillCodeIndex) + _
                                                            DblArrayIkkatsuZan(IntBillCodeIndex)
                            End If
                        End If

                    Next
                Next

            End If
        End While

        ' The reader and command are released before the temp database is written, so only the
        ' temp connection is used from here on.
        dRd.Close()
        sCmd.Dispose()


        ' With no matching orders, nothing is opened or inserted and the result stays 0, with both
        ' temp tables already emptied.
        If IntOrderNo <> 0 Then


            Dim IntMainLine As Integer
            Dim IntCutLine As Integer
            Dim IntCutCnt As Integer
            Dim IntPageNo As Integer
            Dim IntCntMain As Integer
            Dim IntCntSub As Integer

            IntCutLine = 0
            IntMainLine = 1
            IntCount = 0

            '請求先毎のページ数
            For IntCnt = 1 To UBound(StrArrayIkkatsuBillCdSub)

                IntCutLine = IntCutLine + 1
                If IntCutLine = 1 Then
                    IntCount = CInt(StrArrayIkkatsuBillCdSub(IntCnt))
                End If

                If (IntCount <> CDbl(StrArrayIkkatsuBillCdSub(IntCnt))) Or _
                   (IntCnt >= UBound(StrArrayIkkatsuBillCdSub)) Then

                    IntArrayIkkatsuMeisaiCnt(IntMainLine) = MjComStringProc.P_GetNumRoundUp _
                        (If(IntCount <> CDbl(StrArrayIkkatsuBillCdSub(IntCnt)), IntCutLine - 1, IntCutLine).ToString, _
                         CStr(IntLineMaxAll))
                    IntCount = CInt(StrArrayIkkatsuBillCdSub(IntCnt))
                    IntCutLine = 1
                    IntMainLine = IntMainLine + 1
                End If
            Next

            ' If the last row alone starts a new bill-to code, the loop never stores a count for
            ' that code: its slot is still 0 and IntMainLine has reached it. Adding 1 gives that
            ' one-line invoice one page. In every other case IntMainLine has moved past the last
            ' slot and this does nothing.
            If IntMainLine = UBound(IntArrayIkkatsuMeisaiCnt) Then
                IntArrayIkkatsuMeisaiCnt(IntMainLine) = IntArrayIkkatsuMeisaiCnt(IntMainLine) + 1
            End If


            ' The temp database is opened only when it is not already open, and BlnOpenFlg records
            ' that this call opened it so it is closed again at the end. On failure, the message
            ' names the file in PubStrTmpFullName1, the ComFrmGetStringWIdth form is closed, and
            ' the result stays 0.
            If ComMjOLE.PubBlnOpenModeTemp1 = False Then
                '初回オープン時
                BlnOpenFlg = True
                If ComMjOLE.P_JetMdbOpenTempMdb1() = False Then
                    StrMsg = "データベースオープンエラー TEMP1" & vbCrLf & ComMjVariable.PubStrTmpFullName1
                    StrMsgTitle = "S"
                    ComMjMsgBox.S_MsgBox(StrMsg, StrMsgTitle, 1)
                    My.Forms.ComFrmGetStringWIdth.Close()
                    Exit Function
                End If
            End If


            Dim StrSqlInsertMain As String
            StrSqlInsertMain = "INSERT INTO TmpRptHANA4WPMain"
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


            Dim StrSqlInsertSubMain As String
            ' Sub rows carry the bill-to code in OrderNo and the running line number within the
            ' invoice in BlcNo. The real order number goes in MfShohinIdKey, and Pages and
            ' MaxPages hold the page number and the invoice's page count.
            StrSqlInsertSubMain = "INSERT INTO TmpRptHANA4WPSub"
            StrSqlInsertSubMain &= " ("
            StrSqlInsertSubMain &= "OrderNo, "
            StrSqlInsertSubMain &= "BlcNo, "
            StrSqlInsertSubMain &= "BlcNoSub, "
            StrSqlInsertSubMain &= "MfShohinIdKey, "
            StrSqlInsertSubMain &= "Grp1, "
            StrSqlInsertSubMain &= "Grp2, "
            StrSqlInsertSubMain &= "Grp3, "
            StrSqlInsertSubMain &= "Grp4, "
            StrSqlInsertSubMain &= "HINMEI, "
            StrSqlInsertSubMain &= "PRICE, "
            StrSqlInsertSubMain &= "Suryo, "
            StrSqlInsertSubMain &= "Unit, "
            StrSqlInsertSubMain &= "BuhinMoney, "
            StrSqlInsertSubMain &= "GijutsuMoney, "
            StrSqlInsertSubMain &= "ShohiyoMoney, "
            StrSqlInsertSubMain &= "Tax, "
            StrSqlInsertSubMain &= "Pages, "
            StrSqlInsertSubMain &= "MaxPages, "
            StrSqlInsertSubMain &= "IkkatsuKazeiMoney, "
            StrSqlInsertSubMain &= "IkkatsuNebiki, "
            StrSqlInsertSubMain &= "IkkatsuHiKazeiMoney, "
            StrSqlInsertSubMain &= "IkkatsuKazeiTax, "
            StrSqlInsertSubMain &= "IkkatsuTaxKbn, "
            StrSqlInsertSubMain &= "IkkatsuTaxRitsu, "
            StrSqlInsertSubMain &= "IkkatsuSeikyuMem, "
            StrSqlInsertSubMain &= "IkkatsuNyukinMem, "
            StrSqlInsertSubMain &= "DateSaled) "
            StrSqlInsertSubMain &= "values ("

            '請求先分ループ
            Dim StrSqlValuesMain() As String
            'テンポラリーファイル用変数
            ReDim StrSqlValuesMain(0)

            ' One value string per bill-to code, indexed like the header arrays, so
            ' StrSqlValuesMain(i) becomes the main row for StrArrayIkkatsuBillCd(i).
            For IntCnt = 1 To UBound(StrArrayIkkatsuBillCd)

                ReDim Preserve StrSqlValuesMain(IntCnt)

                StrSqlValuesMain(IntCnt) = StrArrayIkkatsuBillCd(IntCnt) & ", "

                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString _
                                    (StrArrayIkkatsuTopRight1(IntCnt)) & "', "

                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString _
                                    (StrArrayIkkatsuTopRight2(IntCnt)) & "', "

                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'', "
                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'', "
                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'', "
                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'', "
                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'', "
                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'', "
                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'', "
                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'', "
                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'', "
                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'', "
                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'', "
                ' Numeric columns are written unquoted. That is why the customer code was forced
                ' to 0 and the city code to "0" when they were not numeric.
                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & CStr(IntArrayIkkatsuTorihikisakiCd(IntCnt)) & ", "

                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString _
                                    (StrArrayIkkatsuTorihikisakiNm1(IntCnt)) & "', "
                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString _
                                    (StrArrayIkkatsuTorihikisakiNmKana(IntCnt)) & "', "

                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString _
                                    (StrArrayIkkatsuBukaNm(IntCnt)) & "', "

                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString _
                                    (StrArrayIkkatsuTantousyaNm(IntCnt)) & "', "

                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "" & MjComStringProc.P_GetForDbSetString(StrArrayIkkatsuCityCd(IntCnt)) & ", "
                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString _
                                    (StrArrayIkkatsuPostNo(IntCnt)) & "', "

                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString _
                                    (StrArrayIkkatsuAdress1(IntCnt)) & "', "
                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString _
                                    (StrArrayIkkatsuAdress2(IntCnt)) & "', "

                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString _
                                    (StrArrayIkkatsuAdress3(IntCnt)) & "', "
                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString _
                                    (StrArrayIkkatsuTelFaxNm(IntCnt)) & "', "
                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'', "

                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "0, "

                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString _
                                    (StrArrayIkkatsuMemo(IntCnt)) & "', "
                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString _
                                    (StrArrayIkkatsuStaffNm(IntCnt)) & "', "

                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "" & CStr(IntArrayIkkatsuStaffCd(IntCnt)) & ", "

                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'', "
                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'', "
                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'', "

                ' The note on whether amounts include tax is printed only for member type 2, the
                ' item-detail layout that shows per-item prices.
                If InIntMemberType = 2 Then
                    StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'" & StrHasuTitle & "', "
                Else
                    StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'', "
                End If

                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'', "
                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'', "
                ' The accumulated tax of the bill-to code goes into ShohizeiMoney as quoted text.
                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'" & CStr(DblArrayIkkatsuTax(IntCnt)) & "', "
                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'', "

                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString(ObjStrFurikomi1) & "', "
                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString(ObjStrFurikomi2) & "', "
                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString(ObjStrFurikomi3) & "', "
                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString(ObjStrFurikomi4) & "', "
                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString(ObjStrFurikomi5) & "', "

                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString(ObjStrJishaNm1) & "', "
                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString(ObjStrJishaNm2) & "', "
                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString(ObjStrJishaPostNo) & "', "
                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString(ObjStrJishaAdress1) & "', "
                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString(ObjStrJishaAdress2) & "', "
                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString(ObjStrJishaAdress3) & "', "
                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString(ObjStrJishaTelFax) & "', "

                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString(ObjStrUserNmTopInfo) & "', "

                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString _
                                    (StrArrayIkkatsuHanbaikbn(IntCnt)) & "', "

                ' A numeric bill-to code is written unquoted; anything else becomes 0.
                If IsNumeric(StrArrayIkkatsuBillingCd(IntCnt)) = True Then
                    StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "" & StrArrayIkkatsuBillingCd(IntCnt) & ", "
                Else
                    StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "0, "
                End If


                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString _
                                    (StrArrayIkkatsuYobiMemo0(IntCnt)) & "', "
                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString _
                                    (StrArrayIkkatsuYobiMemo1(IntCnt)) & "', "

                ' StrKazeiMark is set again for each row: member type 2 gets the taxable-mark note
                ' and other types get nothing.
                If InIntMemberType = 2 Then
                    StrKazeiMark = "※区分の * 印は課税対象です。"
                Else
                    StrKazeiMark = ""
                End If
                ' YobiMemo2 records the run parameters in the form "<YYYYMMDD-date mode-paper
                ' type-member type-print mode>" followed by the mark. For example, date mode 1,
                ' paper type 2, member type 2 and print mode "A" give "<YYYYMMDD-1-2-2-A>※区分の *
                ' 印は課税対象です。".
                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'<" & _
                                            StrTargetYYYY & StrTargetMM & StrTargetDD & _
                                            "-" & CStr(InIntDateMode) & "-" & CStr(InIntTypeMode) & "-" & CStr(InIntMemberType) & "-" & InStrPrintMode & ">" & StrKazeiMark & "', "

                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString _
                                    (StrArrayIkkatsuYobiMemo3(IntCnt)) & "', "
                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString _
                                    (StrArrayIkkatsuYobiMemo4(IntCnt)) & "', "
                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString _
                                    (StrArrayIkkatsuYobiMemo5(IntCnt)) & "', "
                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString _
                                    (StrArrayIkkatsuYobiMemo6(IntCnt)) & "', "
                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString _
                                    (StrArrayIkkatsuYobiMemo7(IntCnt)) & "', "
                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString _
                                    (StrArrayIkkatsuYobiMemo8(IntCnt)) & "', "
                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString _
                                    (StrArrayIkkatsuYobiMemo9(IntCnt)) & "', "
                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "" & CStr(DblArrayIkkatsuZenkai(IntCnt)) & ", "
                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "" & CStr(DblArrayIkkatsuNyukin(IntCnt)) & ", "
                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "" & CStr(DblArrayIkkatsuZan(IntCnt)) & ", "
                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "" & CStr(DblArrayIkkatsuUri(IntCnt)) & ", "
                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "" & CStr(DblArrayIkkatsuSeikyuKin(IntCnt)) & ", "
                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "" & CStr(DblZeiritu) & ", "
                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "" & CStr(IntTaxKbnTmpMain) & ", "
                StrSqlValuesMain(IntCnt) = StrSqlValuesMain(IntCnt) & "" & CStr(IntTaxHasuShoriTmpMain) & ") "

            Next


            Dim StrSqlValuesSub() As String
            'テンポラリーファイル用変数
            IntCnt = 0
            ReDim StrSqlValuesSub(IntCnt)

            IntCutCnt = 0
            IntPageNo = 1
            IntCutLine = 0
            IntMainLine = 1
            IntCount = 0

            ' Builds the sub rows and numbers their pages in one walk. IntCount holds the current
            ' bill-to code, IntCutLine the line on the current page, IntPageNo the page, and
            ' IntMainLine the header slot whose page count goes into MaxPages.
            For IntCntMain = 1 To UBound(StrArrayIkkatsuBillCdSub)

                IntCnt = IntCnt + 1
                ReDim Preserve StrSqlValuesSub(IntCnt)

                'ページ区切り検索

                IntCutCnt = IntCutCnt + 1

                If IntCutCnt = 1 Then
                    IntCount = CInt(StrArrayIkkatsuBillCdSub(IntCntMain))
                End If

                If IntCount <> CDbl(StrArrayIkkatsuBillCdSub(IntCntMain)) Then

                    If IntCutLine < IntLineMaxAll Then

                        For IntCntSub = IntCutLine + 1 To IntLineMaxAll

                            IntCutLine = IntCutLine + 1

                            ' Each padding row gets the previous code, the continuing line number,
                            ' "0", the current page and that invoice's page count. IntCnt moves on
                            ' after each one, so the real row below lands in a fresh slot.
                            StrSqlValuesSub(IntCnt) = P_SetMemberDataDefault _
                                                            (IntCount.ToString, _
                                                             (IntCutLine + _
                                                              ((IntPageNo - 1) * IntLineMaxAll)).ToString, _
                                                             "0", _
                                                             IntPageNo, _
                                                             IntArrayIkkatsuMeisaiCnt(IntMainLine))

                            IntCnt = IntCnt + 1
                            ReDim Preserve StrSqlValuesSub(IntCnt)
                        Next

                    End If

                    IntPageNo = 1
                    IntCutLine = 0
                    IntCount = CInt(StrArrayIkkatsuBillCdSub(IntCntMain))
                    IntMainLine = IntMainLine + 1
                End If

                IntCutLine = IntCutLine + 1

                If IntCutLine > IntLineMaxAll Then
                    IntPageNo = IntPageNo + 1
                    IntCutLine = 1
                End If

                StrSqlValuesSub(IntCnt) = ""

                StrSqlValuesSub(IntCnt) = StrSqlValuesSub(IntCnt) & StrArrayIkkatsuBillCdSub(IntCntMain) & ", "

                StrSqlValuesSub(IntCnt) = StrSqlValuesSub(IntCnt) & _
                                        CStr(IntCutLine + ((IntPageNo - 1) * IntLineMaxAll)) & ", "
                StrSqlValuesSub(IntCnt) = StrSqlValuesSub(IntCnt) & CStr(IntArrayIkkatsuIndexSub(IntCntMain)) & ", "
                ' The order number goes into MfShohinIdKey, so rows of one order can be tied back
                ' to it.
                StrSqlValuesSub(IntCnt) = StrSqlValuesSub(IntCnt) & CStr(IntArrayIkkatsuOrderNo(IntCntMain)) & ", "

                StrSqlValuesSub(IntCnt) = StrSqlValuesSub(IntCnt) & "'" & StrArrayIkkatsuGrp1(IntCntMain) & "', "
                StrSqlValuesSub(IntCnt) = StrSqlValuesSub(IntCnt) & "'" & StrArrayIkkatsuGrp2(IntCntMain) & "', "
                StrSqlValuesSub(IntCnt) = StrSqlValuesSub(IntCnt) & "'" & StrArrayIkkatsuGrp3(IntCntMain) & "', "
                StrSqlValuesSub(IntCnt) = StrSqlValuesSub(IntCnt) & "'" & StrArrayIkkatsuGrp4(IntCntMain) & "', "

                StrSqlValuesSub(IntCnt) = StrSqlValuesSub(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString _
                                    (StrArrayIkkatsuHINMEI(IntCntMain)) & "', "

                StrSqlValuesSub(IntCnt) = StrSqlValuesSub(IntCnt) & "'" & StrArrayIkkatsuPrice(IntCntMain) & "', "
                StrSqlValuesSub(IntCnt) = StrSqlValuesSub(IntCnt) & "'" & StrArrayIkkatsuSuuryou(IntCntMain) & "', "
                StrSqlValuesSub(IntCnt) = StrSqlValuesSub(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString(StrArrayIkkatsuTANI(IntCntMain)) & "', "
                StrSqlValuesSub(IntCnt) = StrSqlValuesSub(IntCnt) & "'" & StrArrayIkkatsuBuhinMny(IntCntMain) & "', "
                StrSqlValuesSub(IntCnt) = StrSqlValuesSub(IntCnt) & "'" & StrArrayIkkatsuGijutsuMny(IntCntMain) & "', "
                StrSqlValuesSub(IntCnt) = StrSqlValuesSub(IntCnt) & "'" & StrArrayIkkatsuShohiMny(IntCntMain) & "', "
                StrSqlValuesSub(IntCnt) = StrSqlValuesSub(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString(StrArrayIkkatsuTax(IntCntMain)) & "', "
                ' Pages is the current page and MaxPages is the page count computed in the first
                ' pass for this invoice.
                StrSqlValuesSub(IntCnt) = StrSqlValuesSub(IntCnt) & CStr(IntPageNo) & ", "
                StrSqlValuesSub(IntCnt) = StrSqlValuesSub(IntCnt) & CStr(IntArrayIkkatsuMeisaiCnt(IntMainLine)) & ", "
                StrSqlValuesSub(IntCnt) = StrSqlValuesSub(IntCnt) & "" & CStr(DblArrayIkkatsuKazeiMny(IntCntMain)) & ", "
                StrSqlValuesSub(IntCnt) = StrSqlValuesSub(IntCnt) & "" & CStr(DblArrayIkkatsuNebiki(IntCntMain)) & ", "
                StrSqlValuesSub(IntCnt) = StrSqlValuesSub(IntCnt) & "" & CStr(DblArrayIkkatsuHikazeiMny(IntCntMain)) & ", "
                StrSqlValuesSub(IntCnt) = StrSqlValuesSub(IntCnt) & "" & CStr(DblArrayIkkatsuShohizeiMny(IntCntMain)) & ", "
                StrSqlValuesSub(IntCnt) = StrSqlValuesSub(IntCnt) & "'" & StrArrayIkkatsuTaxType(IntCntMain) & "', "
                StrSqlValuesSub(IntCnt) = StrSqlValuesSub(IntCnt) & "" & CStr(DblArrayIkkatsuTaxRateSP(IntCntMain)) & ", "
                StrSqlValuesSub(IntCnt) = StrSqlValuesSub(IntCnt) & "" & CStr(DblArrayIkkatsuSeikyuMem(IntCntMain)) & ", "
                StrSqlValuesSub(IntCnt) = StrSqlValuesSub(IntCnt) & "" & CStr(DblArrayIkkatsuNyukinMem(IntCntMain)) & ", "
                ' Continuation rows store Chr(27) here instead of a sale date.
                StrSqlValuesSub(IntCnt) = StrSqlValuesSub(IntCnt) & "'" & StrArrayIkkatsuDateSaled(IntCntMain) & "') "

            Next

            ' The last invoice never sees a code change, so its last page is padded here in the
            ' same way.
            If IntCutLine < IntLineMaxAll Then
                For IntCntSub = IntCutLine + 1 To IntLineMaxAll

                    IntCnt = IntCnt + 1
                    ReDim Preserve StrSqlValuesSub(IntCnt)

                    IntCutLine = IntCutLine + 1

                    StrSqlValuesSub(IntCnt) = P_SetMemberDataDefault _
                                                    (IntCount.ToString, _
                                                     (IntCutLine + _
                                                      ((IntPageNo - 1) * IntLineMaxAll)).ToString, _
                                                     "0", _
                                                     IntPageNo, _
                                                     IntArrayIkkatsuMeisaiCnt(IntMainLine))

                Next

            End If


            '全体一括のトランザクション開始
            Dim sWork2 As OleDbTransaction
            Dim sCmdMain As OleDbCommand
            Dim sCmdSub As OleDbCommand

            ' All main and sub inserts share one ReadCommitted transaction on PubCnectTemp1.
            ' Either every row of the run is committed, or, when an insert throws, none is.
            sWork2 = ComMjOLE.PubCnectTemp1.BeginTransaction(IsolationLevel.ReadCommitted)

            Dim IntRtnErr As Integer
            Dim IntRegNum As Integer

            IntRtnErr = 0
            IntRegNum = 0


            Try
            ' Main rows are inserted first, one command per bill-to code, then all sub rows.
            ' IntRegNum counts the inserted rows.
            For IntCnt = 1 To UBound(StrSqlValuesMain)
                If Trim(StrSqlValuesMain(IntCnt) & Space(1)) <> vbNullString Then
                    '            ■一括用
                    sCmdMain = New OleDbCommand(StrSqlInsertMain & StrSqlValuesMain(IntCnt), ComMjOLE.PubCnectTemp1)
                    sCmdMain.Transaction = sWork2
                    ' An exception from ExecuteNonQuery rolls the transaction back, closes a temp
                    ' database opened here, and leaves the function before Commit.
                    sCmdMain.ExecuteNonQuery()
                    sCmdMain.Dispose()
                    IntRegNum = IntRegNum + 1
                End If
            Next
            If IntRtnErr = 0 Then
                ' One command per sub row, including the padding rows, all on the same
                ' transaction.
                For IntCnt = 1 To UBound(StrSqlValuesSub)
                    If Trim(StrSqlValuesSub(IntCnt) & Space(1)) <> vbNullString Then
                        '            ■一括用
                        sCmdSub = New OleDbCommand(StrSqlInsertSubMain & StrSqlValuesSub(IntCnt), ComMjOLE.PubCnectTemp1)
                        sCmdSub.Transaction = sWork2
                        sCmdSub.ExecuteNonQuery()
                        sCmdSub.Dispose()
                        IntRegNum = IntRegNum + 1
                    End If
                Next
            End If
            Catch
                ' After the rollback, the temp database is closed only when this call opened it.
                ' Throw rethrows the original exception, so the caller gets no result value.
                sWork2.Rollback()
                If BlnOpenFlg = True Then
                    Call ComMjOLE.S_JetMdbCloseTempMdb1()
                End If
                Throw
            End Try

            If IntRtnErr > 0 Then
                sWork2.Rollback()
            Else
                ' Commit happens only when at least one row was inserted. The result is then
                ' UBound of StrArrayIkkatsuBillCd, the number of bill-to codes, which equals the
                ' number of main rows.
                If IntRegNum > 0 Then
                    sWork2.Commit()

                    P_MakeTmpRptIkkatusYYYYMMDD_ShimeDay = UBound(StrArrayIkkatsuBillCd)

                End If
            End If

            ' A temp database that the caller had already opened is left open, so a caller that
            ' opens it once can run several reports in sequence.
            If BlnOpenFlg = True Then
                Call ComMjOLE.S_JetMdbCloseTempMdb1()
            End If

        End If

    End Function


End Module
