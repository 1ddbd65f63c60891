' Fills the temporary report tables TmpRptHANA4WPMain and TmpRptHANA4WPSub for one billing year,
' month and closing day. The source is DtPrintedUrikakeHanSub rows joined to their
' DtPrintedUrikakeHanMain headers. The rows are read in order-number order. Each order's header
' becomes one INSERT statement, and each item name is split into as many detail rows as the print
' width allows. Later passes count the rows per order to get a page total, number the rows into
' pages of fixed size and pad each order's last page with blank rows. The source database is
' closed before the Temp1 tables are emptied and refilled in one transaction.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports Microsoft.VisualBasic.Compatibility
Imports VB = Microsoft.VisualBasic

Imports System.Data.OleDb

Partial Module ComMjMakeTemp
    ''' <summary>
    ''' InIntTypeMode picks the page layout and must be 201 to 204, 221, 222 or 224. InIntDateMode
    ''' is only handed on to P_TopRightMake. The year, month and day strings select the rows. The
    ''' result is the number of header rows committed to TmpRptHANA4WPMain, one per order. It is 0
    ''' for an unsupported mode, no matching rows, a failed database open or table delete, or any
    ''' failed INSERT, because Exit Function leaves the never-assigned return value at its default.
    ''' </summary>
    Public Function xP_MakeTmpRptCP8DB_IkkatusRePrint(ByVal InIntDateMode As Integer _
                                                     , ByVal InStrTargetYYYY As String _
                                                     , ByVal InStrTargetMM As String _
                                                     , ByVal InStrTargetDD As String _
                                                     , ByVal InIntTypeMode As Integer) As Integer

        ' Set by comparing the plain concatenation of the three target strings with the output of
        ' P_DateFormat2 (format 201) for the last day that P_GetDateFinishDay finds in that month.
        ' The strings must be in the same digit form as that output. Otherwise the date counts as
        ' not the last day and the closing-day filter stays narrow.
        Dim BlnLastDay As Boolean

        '締め日が月末日か判定
        If InStrTargetYYYY + InStrTargetMM + InStrTargetDD = MjComStringProc.P_DateFormat2(MjComStringProc.P_GetDateFinishDay(InStrTargetYYYY + "/" + InStrTargetMM + "/01"), 201) Then
            BlnLastDay = True
        Else
            BlnLastDay = False
        End If

        ' Stays 0 unless the final commit happens.
        Dim HntRtn As Integer = 0

        Dim StrSQLM As String
        Dim StrSQLFrm As String
        Dim StrSQLWhr As String
        Dim StrSQLOdr As String
        Dim BlnDatPrtDataOpenFlg As Boolean
        Dim CmTmp As OleDbCommand
        Dim DrTmp As OleDbDataReader
        Dim DtToday As Date

        Dim I As Integer
        Dim Idx As Integer
        Dim Idx2 As Integer
        Dim M As Integer
        Dim P As Integer
        Dim R As Integer

        Dim AryIntBlcSet() As Integer
        Dim AryIntBlcNoSub() As Integer
        Dim AryIntCntInSet() As Integer
        Dim AryStrOrderNo() As String
        Dim AryStrFurigana() As String
        Dim AryStrHIndC() As String
        Dim AryStrHIndL() As String
        Dim AryStrFurie() As String
        Dim AryStrHinKei() As String
        Dim AryStrMemo1() As String
        Dim AryStrPriceCode() As String
        Dim AryStrSuryo() As String
        Dim AryStrUnit() As String
        Dim AryStrTax() As String
        Dim AryStrPriceRate() As String
        Dim AryStrLabelPrice() As String
        Dim AryStrHinmei() As String

        Dim AryDblGijutuPrice() As Double
        Dim AryDblBuhinPrice() As Double
        Dim AryDblShohiyoPrice() As Double
        Dim AryStrShohinKbnNm() As String
        Dim AryDblTaxRate() As Double
        Dim AryDblSagaku() As Double
        Dim AryDblNyukin() As Double
        Dim AryDblNyukinMem() As Double
        Dim AryStrDate() As String
        Dim AryIntCntMeisaiPerSeikyu() As Integer

        Dim StrWork As String

        Dim IntLineCnt As Integer

        Dim AryStrLine() As String
        Dim AryStrMainLine() As String
        Dim IntPrintPtr As Integer

        Dim IntCnt4 As Integer

        Dim IntTokuiEdaban As Integer

        Dim IntCntUrikake As Integer

        Dim StrInsertMeisai As String
        Dim IntCntMeisaiPerTokusu As Integer

        Dim IntLoopCnt As Integer

        Dim StrJishaAdres2 As String

        Dim StrTopRight2 As String

        Dim strJisyaBase As String

        '*********************************************
        'トランザクション対応
        Dim CmTrans As OleDbCommand
        Dim CmTransTemp1 As OleDbTransaction
        Dim strInsSQLM As String
        Dim strInsSQLS As String
        Dim IntErr As Integer
        Dim BlnDump As Boolean

        Dim DblGyoXMarginData As Double

        ' Each layout fixes two values. IntLoopCnt is the number of detail lines on one printed
        ' page. DblGyoXMarginData is the widest item-name text allowed on one line, as measured by
        ' P_GetNeedPrintWidthTextVer. Any other mode leaves before any database is touched.
        Select Case InIntTypeMode
            Case 201, 202, 203, 204
                ' For 201 to 204 the line count comes from margine.ini in the current path, under
                ' a section named from ObjCnAppKeyHaedCP8DB plus the mode number. A missing key
                ' reads as "0" and gives 33 lines; any other value gives 28.
                If ComMjAPI.P_IniRead(ComMjVariable.PubStrCurrentPath + "margine.ini", ObjCnAppKeyHaedCP8DB & InIntTypeMode.ToString, ObjCnKeyRptType, "0") = "0" Then
                    IntLoopCnt = 33
                Else
                    IntLoopCnt = 28
                End If
                DblGyoXMarginData = 410
            Case 221, 222, 224
                IntLoopCnt = 41
                DblGyoXMarginData = 372
            Case Else
                Exit Function
        End Select

        '-----------------------------------------------------------------
        '売掛金ワークよりデータ読み込み
        '-----------------------------------------------------------------

        strInsSQLM = "DtPrintedUrikakeHanMain"
        ' The Sub table supplies one row per detail line, and the Main table supplies the order
        ' header each row is joined to.
        strInsSQLS = "DtPrintedUrikakeHanSub"

        DtToday = Now

        '自社情報
        StrWork = MjComTranslator.P_JishaJohoRead
        ' P_JishaJohoRead returns the company details as one tab-separated string. Fields 0 to 14
        ' and field 16 are read below, so a string with fewer than 17 fields makes the indexing
        ' throw.
        Dim aryJishaSp As String()
        aryJishaSp = StrWork.Split(vbTab)
        Dim StrFurikomiTitle As String = "(お振込先)"
        ' Transfer block: fields 9 and 10, then fields 14 and 11, are each joined with one space.
        ' Fields 12 and 13 are used alone.
        Dim StrFurikomiTitle1 As String = aryJishaSp(9) + Space(1) + aryJishaSp(10)
        Dim StrFurikomiTitle2 As String = aryJishaSp(14) + Space(1) + aryJishaSp(11)
        Dim StrFurikomiBankNo As String = aryJishaSp(12)
        Dim StrFurikomiNumber As String = aryJishaSp(13)
        Dim StrJishaName21 As String = aryJishaSp(0)
        Dim StrJishaName22 As String = aryJishaSp(1)
        Dim StrJishaPostNo2 As String = "〒" + aryJishaSp(2)
        Dim StrJishaAdres21 As String
        Dim StrJishaAdres22 As String
        Dim StrJishaAdres23 As String

        ' Address fields 3 to 6 are fitted into at most three lines of 24 characters. All four go
        ' on one line if they fit. Otherwise fields 3 to 5 go on the first line and field 6 alone
        ' on the second. Failing that, the lines are 3 and 4, then 5, then 6. Length counts
        ' characters, not printed width.
        StrJishaAdres21 = aryJishaSp(3) + aryJishaSp(4) + aryJishaSp(5) + aryJishaSp(6)
        If StrJishaAdres21.Length <= 24 Then
            StrJishaAdres2 = StrJishaAdres21
            StrJishaAdres22 = ""
            StrJishaAdres23 = ""
        Else
            StrJishaAdres21 = aryJishaSp(3) + aryJishaSp(4) + aryJishaSp(5)
            If StrJishaAdres21.Length <= 24 Then
                StrJishaAdres2 = StrJishaAdres21
                ' Field 6 is prefixed with 24 spaces made full-width by StrConv with vbWide, and
                ' the padded text is passed to P_GetStringRight with 23 to form the second line.
                StrJishaAdres22 = MjComStringProc.P_GetStringRight(StrConv(Space(24), vbWide) + aryJishaSp(6), 23)
                StrJishaAdres23 = ""
            Else
                ' Last resort: no length check is made on these three pieces.
                StrJishaAdres2 = aryJishaSp(3) + aryJishaSp(4)
                StrJishaAdres22 = aryJishaSp(5)
                StrJishaAdres23 = aryJishaSp(6)
            End If
        End If

        ' Fields 7 and 8 fill the JishaTelFax column, and field 16 fills the registration-number
        ' slot. Field 15 is not read.
        Dim StrJishaFax As String = aryJishaSp(7) + Space(1) + aryJishaSp(8)
        Dim StrTourokuBngou As String = aryJishaSp(16)

        'SQL発行
        '売上(メイン)
        StrSQLM = "SELECT "
        ' Main.* comes first in the select list, so reader ordinals 0 onward are the Main table's
        ' columns, and the header fill by ordinal depends on that. Every Sub column needed is
        ' renamed with an M suffix. This lets it be read by name without clashing with a Main
        ' column of the same name.
        StrSQLM = StrSQLM & strInsSQLM & ".* , "
        StrSQLM = StrSQLM & strInsSQLS & ".OrderNo as OrderNoM, "
        StrSQLM = StrSQLM & strInsSQLS & ".BlcNo as BlcNoM, "
        StrSQLM = StrSQLM & strInsSQLS & ".BlcNoSub as BlcNoSubM, "
        StrSQLM = StrSQLM & strInsSQLS & ".MfShohinIdKey as MfShohinIdKeyM, "
        StrSQLM = StrSQLM & strInsSQLS & ".Grp1 as Grp1M, "
        StrSQLM = StrSQLM & strInsSQLS & ".Grp2 as Grp2M, "
        StrSQLM = StrSQLM & strInsSQLS & ".Grp3 as Grp3M, "
        StrSQLM = StrSQLM & strInsSQLS & ".Grp4 as Grp4M, "
        StrSQLM = StrSQLM & strInsSQLS & ".HINMEI as HINMEIM, "
        StrSQLM = StrSQLM & strInsSQLS & ".PRICE as PRICEM, "
        StrSQLM = StrSQLM & strInsSQLS & ".Suryo as SuryoM, "
        StrSQLM = StrSQLM & strInsSQLS & ".Unit as UnitM, "
        StrSQLM = StrSQLM & strInsSQLS & ".BuhinMoney as BuhinMoneyM, "
        StrSQLM = StrSQLM & strInsSQLS & ".GijutsuMoney as GijutsuMoneyM, "
        StrSQLM = StrSQLM & strInsSQLS & ".ShohiyoMoney as ShohiyoMoneyM, "
        StrSQLM = StrSQLM & strInsSQLS & ".Tax as TaxM, "
        StrSQLM = StrSQLM & strInsSQLS & ".Pages as PagesM, "
        StrSQLM = StrSQLM & strInsSQLS & ".MaxPages as MaxPagesM, "
        StrSQLM = StrSQLM & strInsSQLS & ".IkkatsuKazeiMoney as IkkatsuKazeiMoneyM, "
        StrSQLM = StrSQLM & strInsSQLS & ".IkkatsuNebiki as IkkatsuNebikiM, "
        StrSQLM = StrSQLM & strInsSQLS & ".IkkatsuHiKazeiMoney as IkkatsuHiKazeiMoneyM, "
        StrSQLM = StrSQLM & strInsSQLS & ".IkkatsuKazeiTax as IkkatsuKazeiTaxM, "
        StrSQLM = StrSQLM & strInsSQLS & ".IkkatsuTaxKbn as IkkatsuTaxKbnM, "
        StrSQLM = StrSQLM & strInsSQLS & ".IkkatsuTaxRitsu as IkkatsuTaxRitsuM, "
        StrSQLM = StrSQLM & strInsSQLS & ".IkkatsuSeikyuMem as IkkatsuSeikyuMemM, "
        StrSQLM = StrSQLM & strInsSQLS & ".IkkatsuNyukinMem as IkkatsuNyukinMemM, "
        StrSQLM = StrSQLM & strInsSQLS & ".DateSaled as DateSaledM, "
        StrSQLM = StrSQLM & strInsSQLS & ".BillYYYY as BillYYYY_M, "
        StrSQLM = StrSQLM & strInsSQLS & ".BillMM as BillMM_M "


        'From
        StrSQLFrm = "FROM "
        ' The LEFT JOIN from the Sub table keeps detail rows that have no matching header, and
        ' their Main columns come back as Null. Rows match on order number together with billing
        ' year and month.
        StrSQLFrm = StrSQLFrm & strInsSQLS
        StrSQLFrm = StrSQLFrm & " LEFT JOIN "
        StrSQLFrm = StrSQLFrm & strInsSQLM
        StrSQLFrm = StrSQLFrm & " ON "
        StrSQLFrm = StrSQLFrm & "(" & strInsSQLS & ".OrderNo = " & strInsSQLM & ".OrderNo) AND "
        StrSQLFrm = StrSQLFrm & "(" & strInsSQLS & ".BillYYYY = " & strInsSQLM & ".BillYYYY) AND "
        StrSQLFrm = StrSQLFrm & "(" & strInsSQLS & ".BillMM = " & strInsSQLM & ".BillMM) "

        'Where
        '対象月を拾う
        StrSQLWhr = " WHERE("
        ' Year and month are compared as text after P_NumFormatVB applies the formats "0000" and
        ' "00". The closing day is compared as a number.
        StrSQLWhr = StrSQLWhr & "(" & strInsSQLS & ".BillYYYY='" & MjComStringProc.P_NumFormatVB(InStrTargetYYYY, "0000") & "') And "
        StrSQLWhr = StrSQLWhr & "(" & strInsSQLS & ".BillMM='" & MjComStringProc.P_NumFormatVB(InStrTargetMM, "00") & "') And "


        ' On a month-end target, rows whose BillShimeDay is Null or 0 are also taken, so such rows
        ' are picked up only by the month-end run. For example, with DD of 30 in a 30-day month
        ' the filter takes BillShimeDay 30, Null or 0. On any other day only the exact day
        ' matches.
        If BlnLastDay Then
            StrSQLWhr = StrSQLWhr & "((" & strInsSQLS & ".BillShimeDay=" & MjComStringProc.P_NumFormatVB(InStrTargetDD, "00") & ") OR "
            StrSQLWhr = StrSQLWhr & " (" & strInsSQLS & ".BillShimeDay Is Null) OR "
            StrSQLWhr = StrSQLWhr & " (" & strInsSQLS & ".BillShimeDay = 0) ) "
        Else
            StrSQLWhr = StrSQLWhr & "(" & strInsSQLS & ".BillShimeDay=" & MjComStringProc.P_NumFormatVB(InStrTargetDD, "00") & ") "

        End If
        StrSQLWhr = StrSQLWhr & ") "

        'ORDER BY
        StrSQLOdr = " ORDER BY "
        ' Rows of one order must be adjacent, because every later pass detects a new order only
        ' when OrderNo differs from the previous row. BlcNo and BlcNoSub keep the detail lines in
        ' their stored sequence within an order.
        StrSQLOdr = StrSQLOdr & strInsSQLS & ".OrderNo ,"
        StrSQLOdr = StrSQLOdr & strInsSQLS & ".BlcNo, "
        StrSQLOdr = StrSQLOdr & strInsSQLS & ".BlcNoSub; "

        StrSQLM = StrSQLM & StrSQLFrm & StrSQLWhr & StrSQLOdr

        'DBオープン
        BlnDatPrtDataOpenFlg = False
        ' BlnDatPrtDataOpenFlg records that this function opened the connection. The Finally block
        ' closes it only in that case and leaves a connection opened elsewhere open.
        If ComMjOLE.PubBlnOpenModeDataPrtData = False Then
            BlnDatPrtDataOpenFlg = True
            ' If the open fails, a message is shown and 0 is returned before any query runs.
            If ComMjOLE.P_JetMdbOpenDataMDBPrtData(True) = False Then
                Call ComMjMsgBox.S_MsgBox("データベースオープンエラー TEMP1" & ControlChars.CrLf _
                                        & ComMjVariable.PubStrTmpFullName1, "S", MsgBoxStyle.OkCancel)
                Exit Function
            End If
        End If
        ' The reader stays open for the whole grouping loop and is closed in the Finally block.
        CmTmp = New OleDbCommand(StrSQLM, ComMjOLE.PubCnDatPrtData)
        DrTmp = CmTmp.ExecuteReader

        '注文毎にグループ化された伝票を配列に格納

        Idx = 0
        ' Index 0 of every per-row array stays empty. Detail rows start at index 1, and all later
        ' loops run from 1 to UBound.
        ReDim AryStrOrderNo(Idx)
        ReDim AryIntBlcSet(Idx)
        ReDim AryIntCntInSet(Idx)
        ReDim AryIntBlcNoSub(Idx)
        ReDim AryStrFurigana(Idx)
        ReDim AryStrHIndC(Idx)
        ReDim AryStrHIndL(Idx)
        ReDim AryStrFurie(Idx)
        ReDim AryStrMemo1(Idx)
        ReDim AryStrPriceCode(Idx)
        ReDim AryStrSuryo(Idx)
        ReDim AryStrUnit(Idx)
        ReDim AryStrTax(Idx)
        ReDim AryStrHinKei(Idx)
        ReDim AryStrPriceRate(Idx)
        ReDim AryStrLabelPrice(Idx)
        ReDim AryDblTaxRate(Idx)
        ReDim AryDblGijutuPrice(Idx)
        ReDim AryDblBuhinPrice(Idx)
        ReDim AryDblShohiyoPrice(Idx)
        ReDim AryStrShohinKbnNm(Idx)
        ReDim AryDblSagaku(Idx)
        ReDim AryDblNyukin(Idx)
        ReDim AryDblNyukinMem(Idx)
        ReDim AryStrDate(Idx)

        '-----
        'ヘッダ1行目
        Dim strMeisaiHaveHedInfData As String = "OrderNo," _
                                              + "TopRight1," _
                                              + "TopRight2," _
                                              + "CarNameCarKindNm," _
                                              + "GradeType," _
                                              + "Katashiki," _
                                              + "TorokuNo," _
                                              + "ShadaiBango," _
                                              + "SokoKyori," _
                                              + "KatashikiRuibetsuNo," _
                                              + "ShonenTorokuGEEMM," _
                                              + "DateShaken," _
                                              + "GendokiKatashiki," _
                                              + "DateToroku," _
                                              + "CustomerCd," _
                                              + "CutomerName," _
                                              + "CustomerKana," _
                                              + "CustomerGroupName," _
                                              + "CustomerStaffName," _
                                              + "CutomerCityCd," _
                                              + "CutomerPostNo," _
                                              + "CutomerAddress1," _
                                              + "CutomerAddress2," _
                                              + "CutomerAddress3," _
                                              + "CutomerTelNoView," _
                                              + "CodeView," _
                                              + "CustomerCarId," _
                                              + "Notes," _
                                              + "StaffName," _
                                              + "StaffCd," _
                                              + "BuhinMoneyTotal," _
                                              + "GijutsuMoneyTotal," _
                                              + "ShohiyoMoneyTotal," _
                                              + "TaxInfo," _
                                              + "KazeiTotal," _
                                              + "HikazeiTotal," _
                                              + "ShohizeiMoney," _
                                              + "TotalMoney," _
                                              + "Furikomi1," _
                                              + "Furikomi2," _
                                              + "Furikomi3," _
                                              + "Furikomi4," _
                                              + "Furikomi5," _
                                              + "JishaNm1," _
                                              + "JishaNm2," _
                                              + "JishaPostNo," _
                                              + "JishaAdress1," _
                                              + "JishaAdress2," _
                                              + "JishaAdress3," _
                                              + "JishaTelFax," _
                                              + "UserNmTopInfo," _
                                              + "HanbaiKbnNm," _
                                              + "BillingCd," _
                                              + "YobiMemo0," _
                                              + "YobiMemo1," _
                                              + "YobiMemo2," _
                                              + "YobiMemo3," _
                                              + "YobiMemo4," _
                                              + "YobiMemo5," _
                                              + "YobiMemo6," _
                                              + "YobiMemo7," _
                                              + "YobiMemo8," _
                                              + "YobiMemo9," _
                                              + "IkkatsuZenkai," _
                                              + "IkkatsuNyukin," _
                                              + "IkkatsuZan," _
                                              + "IkkatsuUri," _
                                              + "IkkatsuSeikyu"

        ' The 68 names, indexes 0 to 67, serve both as the INSERT column list and as the index map
        ' for strMeisaiHaveHedInsatu1Data. The special cases below (1, 2, 38 to 50, 53 and the
        ' numeric positions) refer to these positions, so adding or moving a name shifts them.
        Dim strMeisaiHaveHedInsatu1 As String() 'ヘッダ1行目
        strMeisaiHaveHedInsatu1 = strMeisaiHaveHedInfData.Split(",")

        ' One slot per header column, holding the order being collected. Slot 0, OrderNo, doubles
        ' as the sign that an order is pending.
        Dim strMeisaiHaveHedInsatu1Data(UBound(strMeisaiHaveHedInsatu1)) As String '伝票1行目データ
        Dim strMeisaiHaveHedInsatu1MaxCnt As Integer = UBound(strMeisaiHaveHedInsatu1)
        ' Holds the current order number while reading. Starting at 0 makes the first row count as
        ' a change.
        IntTokuiEdaban = 0
        '-----

        ReDim strMeisaiHaveHedInsatu1Data(UBound(strMeisaiHaveHedInsatu1))
        ' AryStrMainLine collects one complete INSERT statement per order from index 1, so its
        ' upper bound ends up as the number of orders.
        Dim StrAryMeisaiHedInsatu1LineCnt As Integer = 0
        ReDim AryStrMainLine(StrAryMeisaiHedInsatu1LineCnt)

        Try
        ' Each row either starts a new order or continues the current one. A new order first
        ' flushes the pending header as SQL and then refills it from this row. In both cases the
        ' row is then added as one or more detail entries.
        Do Until DrTmp.Read = False

            If DrTmp.HasRows Then

                ' OrderNo must convert with CInt. A non-numeric or Null value throws, and the
                ' Finally block still closes the reader.
                If IntTokuiEdaban <> CInt(DrTmp("OrderNo").ToString) Then

                    ' Appending a space before Trim turns a Nothing slot into an empty string
                    ' instead of failing. So nothing is flushed before the first order has been
                    ' filled.
                    If Trim(strMeisaiHaveHedInsatu1Data(0) + Space(1)) <> "" Then
                        StrAryMeisaiHedInsatu1LineCnt = StrAryMeisaiHedInsatu1LineCnt + 1
                        ReDim Preserve AryStrMainLine(StrAryMeisaiHedInsatu1LineCnt)

                        ' The column list is the 68 header names in order, closed by a parenthesis
                        ' after the last one.
                        AryStrMainLine(StrAryMeisaiHedInsatu1LineCnt) = "INSERT INTO TmpRptHANA4WPMain"
                        AryStrMainLine(StrAryMeisaiHedInsatu1LineCnt) += " ("
                        For M = 0 To strMeisaiHaveHedInsatu1MaxCnt
                            If M = strMeisaiHaveHedInsatu1MaxCnt Then
                                AryStrMainLine(StrAryMeisaiHedInsatu1LineCnt) += strMeisaiHaveHedInsatu1(M) & ") "
                            Else
                                AryStrMainLine(StrAryMeisaiHedInsatu1LineCnt) += strMeisaiHaveHedInsatu1(M) & ", "
                            End If
                        Next
                        AryStrMainLine(StrAryMeisaiHedInsatu1LineCnt) += "values ("
                        ' Positions 0, 14, 19, 26, 29, 52 and 63 to 66, plus the last position 67,
                        ' are written without quotes, so they must already be valid numeric SQL
                        ' text. Every other value goes through P_GetForDbSetString and is wrapped
                        ' in single quotes. The last position closes the list with a parenthesis
                        ' instead of a comma.
                        For M = 0 To strMeisaiHaveHedInsatu1MaxCnt
                            Select Case M
                                Case 0, 14, 19, 26, 29, 52, 63, 64, 65, 66
                                    AryStrMainLine(StrAryMeisaiHedInsatu1LineCnt) += strMeisaiHaveHedInsatu1Data(M) & ", "
                                Case Else
                                    If M = strMeisaiHaveHedInsatu1MaxCnt Then
                                        AryStrMainLine(StrAryMeisaiHedInsatu1LineCnt) += strMeisaiHaveHedInsatu1Data(M) & ") "
                                    Else
                                        AryStrMainLine(StrAryMeisaiHedInsatu1LineCnt) += "'" & MjComStringProc.P_GetForDbSetString(strMeisaiHaveHedInsatu1Data(M)) & "', "
                                    End If
                            End Select
                        Next

                        ' A fresh array empties every slot, including slot 0, before the next
                        ' order is filled.
                        ReDim strMeisaiHaveHedInsatu1Data(UBound(strMeisaiHaveHedInsatu1))

                    End If

                    IntTokuiEdaban = CInt(DrTmp("OrderNo").ToString)

                    ' Both are cleared before P_TopRightMake receives them, so values from the
                    ' previous order cannot carry into positions 2 and 53.
                    StrTopRight2 = ""
                    strJisyaBase = ""


                    ' The loop visits positions in ascending order. So position 1 calls
                    ' P_TopRightMake before positions 2 and 53 copy strJisyaBase and StrTopRight2.
                    For P = 0 To strMeisaiHaveHedInsatu1MaxCnt
                        Select Case P
                            Case 1
                                strMeisaiHaveHedInsatu1Data(1) = ComMjMakeTemp.P_TopRightMake(InIntDateMode, DrTmp("OrderNo").ToString & "", InStrTargetYYYY, InStrTargetMM, DrTmp("TopRight1").ToString, InIntTypeMode, DrTmp("TopRight2").ToString, StrTopRight2, strJisyaBase)
                            Case 2
                                strMeisaiHaveHedInsatu1Data(2) = strJisyaBase
                            ' All thirteen company and transfer fields are set together, and the
                            ' block repeats with the same result for each P from 38 to 50.
                            ' Position 50, UserNmTopInfo, receives the registration number.
                            Case 38 To 50
                                strMeisaiHaveHedInsatu1Data(38) = StrFurikomiTitle
                                strMeisaiHaveHedInsatu1Data(39) = StrFurikomiTitle1
                                strMeisaiHaveHedInsatu1Data(40) = StrFurikomiTitle2
                                strMeisaiHaveHedInsatu1Data(41) = StrFurikomiBankNo
                                strMeisaiHaveHedInsatu1Data(42) = StrFurikomiNumber
                                strMeisaiHaveHedInsatu1Data(43) = StrJishaName21
                                strMeisaiHaveHedInsatu1Data(44) = StrJishaName22
                                strMeisaiHaveHedInsatu1Data(45) = StrJishaPostNo2
                                strMeisaiHaveHedInsatu1Data(46) = StrJishaAdres2
                                strMeisaiHaveHedInsatu1Data(47) = StrJishaAdres22
                                strMeisaiHaveHedInsatu1Data(48) = StrJishaAdres23
                                strMeisaiHaveHedInsatu1Data(49) = StrJishaFax
                                strMeisaiHaveHedInsatu1Data(50) = StrTourokuBngou
                            Case 53
                                strMeisaiHaveHedInsatu1Data(P) = StrTopRight2
                            Case Else
                                ' Every remaining position copies the reader column with the same
                                ' ordinal, which is a Main.* column because those come first. For
                                ' these positions the header list must follow the query's column
                                ' order.
                                strMeisaiHaveHedInsatu1Data(P) = DrTmp(P).ToString & ""
                        End Select
                    Next

                End If

                ' Every source row adds at least one detail entry. All per-row arrays grow
                ' together, so one index addresses a whole detail line.
                Idx = Idx + 1
                '1枚目分の配列を格納
                ReDim Preserve AryStrOrderNo(Idx)
                ReDim Preserve AryIntBlcSet(Idx)
                ReDim Preserve AryIntCntInSet(Idx)
                ReDim Preserve AryIntBlcNoSub(Idx)
                ReDim Preserve AryStrFurigana(Idx)
                ReDim Preserve AryStrHIndC(Idx)
                ReDim Preserve AryStrHIndL(Idx)
                ReDim Preserve AryStrFurie(Idx)
                ReDim Preserve AryStrMemo1(Idx)
                ReDim Preserve AryStrPriceCode(Idx)
                ReDim Preserve AryStrSuryo(Idx)
                ReDim Preserve AryStrUnit(Idx)
                ReDim Preserve AryStrTax(Idx)
                ReDim Preserve AryStrHinKei(Idx)
                ReDim Preserve AryStrPriceRate(Idx)
                ReDim Preserve AryStrLabelPrice(Idx)
                ReDim Preserve AryDblTaxRate(Idx)
                ReDim Preserve AryDblGijutuPrice(Idx)
                ReDim Preserve AryDblBuhinPrice(Idx)
                ReDim Preserve AryDblShohiyoPrice(Idx)
                ReDim Preserve AryStrShohinKbnNm(Idx)
                ReDim Preserve AryDblSagaku(Idx)
                ReDim Preserve AryDblNyukin(Idx)
                ReDim Preserve AryDblNyukinMem(Idx)
                ReDim Preserve AryStrDate(Idx)

                AryStrOrderNo(Idx) = DrTmp("OrderNoM").ToString

                ' AryIntCntInSet is always 1 and is written as BlcNoSub. BlcNo itself is
                ' renumbered later.
                AryIntBlcSet(Idx) = Idx '枝番でつかう。
                AryIntCntInSet(Idx) = 1
                ' MfShohinIdKeyM must be numeric. A Null value becomes an empty string through
                ' ToString, and CInt then throws.
                AryIntBlcNoSub(Idx) = CInt(DrTmp("MfShohinIdKeyM").ToString)
                AryStrFurigana(Idx) = DrTmp("Grp1M").ToString
                AryStrHIndC(Idx) = DrTmp("Grp2M").ToString
                AryStrHIndL(Idx) = DrTmp("Grp3M").ToString
                AryStrFurie(Idx) = DrTmp("Grp4M").ToString
                ' Each array is written back to the Sub column it was read from, by its position
                ' in the later INSERT, whatever the array's name. For example, AryStrHinKei holds
                ' BuhinMoneyM and goes back to BuhinMoney.
                AryStrPriceCode(Idx) = DrTmp("PRICEM").ToString
                AryStrSuryo(Idx) = DrTmp("SuryoM").ToString
                AryStrUnit(Idx) = DrTmp("UnitM").ToString
                AryStrTax(Idx) = DrTmp("TaxM").ToString
                AryStrHinKei(Idx) = DrTmp("BuhinMoneyM").ToString
                AryStrPriceRate(Idx) = DrTmp("GijutsuMoneyM").ToString
                AryStrLabelPrice(Idx) = DrTmp("ShohiyoMoneyM").ToString

                ' These hold IkkatsuKazeiMoney through IkkatsuNyukinMem in read order and go back
                ' to those same columns. CDbl throws on a Null, because ToString gives an empty
                ' string.
                AryDblTaxRate(Idx) = CDbl(DrTmp("IkkatsuKazeiMoneyM").ToString)
                AryDblGijutuPrice(Idx) = CDbl(DrTmp("IkkatsuNebikiM").ToString)
                AryDblBuhinPrice(Idx) = CDbl(DrTmp("IkkatsuHiKazeiMoneyM").ToString)
                AryDblShohiyoPrice(Idx) = CDbl(DrTmp("IkkatsuKazeiTaxM").ToString)
                AryStrShohinKbnNm(Idx) = CStr(DrTmp("IkkatsuTaxKbnM").ToString)
                AryDblSagaku(Idx) = CDbl(DrTmp("IkkatsuTaxRitsuM").ToString)
                AryDblNyukin(Idx) = CDbl(DrTmp("IkkatsuSeikyuMemM").ToString)
                AryDblNyukinMem(Idx) = CDbl(DrTmp("IkkatsuNyukinMemM").ToString)
                AryStrDate(Idx) = DrTmp("DateSaledM").ToString

                ' The item name is cut into segments that each fit DblGyoXMarginData, measured
                ' with font ObjCnStrFontNameCP8Seibi at size "9". intPoint is where the candidate
                ' starts, intCurrentPosition is its length, and intExtractPoint is how much text
                ' has been placed.
                Dim strHinmei As String
                strHinmei = DrTmp("HINMEIM").ToString
                Dim intPoint As Integer = 0
                Dim intCurrentPosition As Integer = strHinmei.Length
                Dim intHinmeiLastPoint As Integer = intCurrentPosition
                Dim intExtractPoint As Integer = 0
                Dim intArrayIndex As Integer = 0

                ReDim AryStrHinmei(intArrayIndex)

                Dim boolLoopEnd As Boolean = False
                Dim boolLoopEndWk As Boolean = False

                Dim temDblWork As Double

                ' Worked example: a 100-character name that is too wide is first cut to 60
                ' characters, then shortened by one until it fits, say at 45. The remaining 55
                ' characters are then tried from position 45 with two leading spaces, and so on.
                ' For an empty name the only candidate is empty, and the loop ends after that pass
                ' if it fits, since 0 already reaches the length 0.
                While boolLoopEnd = False

                    If intArrayIndex = 0 Then
                        temDblWork = MjComPrinter.P_GetNeedPrintWidthTextVer(ObjCnStrFontNameCP8Seibi, "9", strHinmei.Substring(intPoint, intCurrentPosition))
                    Else
                        ' Continuation segments are measured with the same two-space indent they
                        ' are stored with, so the indent counts against the width.
                        temDblWork = MjComPrinter.P_GetNeedPrintWidthTextVer(ObjCnStrFontNameCP8Seibi, "9", Space(2) + strHinmei.Substring(intPoint, intCurrentPosition))
                    End If

                    If DblGyoXMarginData >= temDblWork Then

                        If intArrayIndex = 0 Then
                            AryStrHinmei(intArrayIndex) = strHinmei.Substring(intPoint, intCurrentPosition)
                        Else
                            AryStrHinmei(intArrayIndex) = Space(2) + strHinmei.Substring(intPoint, intCurrentPosition)
                        End If

                        intExtractPoint = intExtractPoint + intCurrentPosition

                        ' The loop ends when the placed text reaches the name's length. Otherwise
                        ' the next candidate is the whole remainder.
                        If intExtractPoint >= intHinmeiLastPoint Then
                            boolLoopEndWk = True
                            boolLoopEnd = True
                        Else
                            intPoint = intExtractPoint
                            intCurrentPosition = intHinmeiLastPoint - intExtractPoint
                            intArrayIndex = intArrayIndex + 1
                            ReDim Preserve AryStrHinmei(intArrayIndex)
                        End If
                    Else
                        ' Candidates longer than 60 characters drop straight to 60. Shorter ones
                        ' lose one character per pass.
                        If intCurrentPosition > 60 Then
                            intCurrentPosition = 60
                        Else
                            intCurrentPosition = intCurrentPosition - 1
                        End If
                    End If
                End While

                ' Segment 0 goes on the row already stored, and each further segment gets a new
                ' detail row.
                For I = 0 To UBound(AryStrHinmei)

                    If I > 0 Then '1枚目じゃなかったら
                        Idx = Idx + 1
                        ReDim Preserve AryStrOrderNo(Idx)
                        ReDim Preserve AryIntBlcSet(Idx)
                        ReDim Preserve AryIntCntInSet(Idx)
                        ReDim Preserve AryIntBlcNoSub(Idx)
                        ReDim Preserve AryStrFurigana(Idx)
                        ReDim Preserve AryStrHIndC(Idx)
                        ReDim Preserve AryStrHIndL(Idx)
                        ReDim Preserve AryStrFurie(Idx)
                        ReDim Preserve AryStrMemo1(Idx)
                        ReDim Preserve AryStrPriceCode(Idx)
                        ReDim Preserve AryStrSuryo(Idx)
                        ReDim Preserve AryStrUnit(Idx)
                        ReDim Preserve AryStrTax(Idx)
                        ReDim Preserve AryStrHinKei(Idx)
                        ReDim Preserve AryStrPriceRate(Idx)
                        ReDim Preserve AryStrLabelPrice(Idx)
                        ReDim Preserve AryDblTaxRate(Idx)
                        ReDim Preserve AryDblGijutuPrice(Idx)
                        ReDim Preserve AryDblBuhinPrice(Idx)
                        ReDim Preserve AryDblShohiyoPrice(Idx)
                        ReDim Preserve AryStrShohinKbnNm(Idx)
                        ReDim Preserve AryDblSagaku(Idx)
                        ReDim Preserve AryDblNyukin(Idx)
                        ReDim Preserve AryDblNyukinMem(Idx)
                        ReDim Preserve AryStrDate(Idx)

                        ' Continuation rows copy only OrderNo and MfShohinIdKey, and the other
                        ' text fields stay Nothing. DateSaled receives Chr(27), the ESC character,
                        ' in place of a date.
                        AryStrOrderNo(Idx) = AryStrOrderNo(Idx - 1)

                        AryIntBlcNoSub(Idx) = AryIntBlcNoSub(Idx - 1)
                        AryStrDate(Idx) = Chr(27)

                        AryIntBlcSet(Idx) = Idx '枝番でつかう。
                        AryIntCntInSet(Idx) = 1

                        '金額等０クリア
                        AryDblTaxRate(Idx) = 0
                        ' Amounts are zeroed so they appear only on the first segment's row.
                        ' AryDblNyukinMem is not set here, but a newly added Double element
                        ' already holds 0.
                        AryDblGijutuPrice(Idx) = 0
                        AryDblBuhinPrice(Idx) = 0
                        AryDblShohiyoPrice(Idx) = 0
                        AryDblSagaku(Idx) = 0
                        AryDblNyukin(Idx) = 0

                    End If

                    ' AryStrMemo1 holds the segment text and is written to the HINMEI column.
                    AryStrMemo1(Idx) = AryStrHinmei(I) 'hinmei

                Next

            End If
        Loop


        ' The last order is flushed here because no later OrderNo change triggers it. The
        ' statement is built exactly as inside the loop.
        If Trim(strMeisaiHaveHedInsatu1Data(0) + Space(1)) <> "" Then
            StrAryMeisaiHedInsatu1LineCnt = StrAryMeisaiHedInsatu1LineCnt + 1
            ReDim Preserve AryStrMainLine(StrAryMeisaiHedInsatu1LineCnt)

            AryStrMainLine(StrAryMeisaiHedInsatu1LineCnt) = "INSERT INTO TmpRptHANA4WPMain"
            AryStrMainLine(StrAryMeisaiHedInsatu1LineCnt) += " ("
            For M = 0 To strMeisaiHaveHedInsatu1MaxCnt
                If M = strMeisaiHaveHedInsatu1MaxCnt Then
                    AryStrMainLine(StrAryMeisaiHedInsatu1LineCnt) += strMeisaiHaveHedInsatu1(M) & ") "
                Else
                    AryStrMainLine(StrAryMeisaiHedInsatu1LineCnt) += strMeisaiHaveHedInsatu1(M) & ", "
                End If
            Next
            AryStrMainLine(StrAryMeisaiHedInsatu1LineCnt) += "values ("
            For M = 0 To strMeisaiHaveHedInsatu1MaxCnt
                Select Case M
                    Case 0, 14, 19, 26, 29, 52, 63, 64, 65, 66
                        AryStrMainLine(StrAryMeisaiHedInsatu1LineCnt) += strMeisaiHaveHedInsatu1Data(M) & ", "
                    Case Else
                        If M = strMeisaiHaveHedInsatu1MaxCnt Then
                            AryStrMainLine(StrAryMeisaiHedInsatu1LineCnt) += strMeisaiHaveHedInsatu1Data(M) & ") "
                        Else
                            AryStrMainLine(StrAryMeisaiHedInsatu1LineCnt) += "'" & MjComStringProc.P_GetForDbSetString(strMeisaiHaveHedInsatu1Data(M)) & "', "
                        End If
                End Select
            Next

            ReDim strMeisaiHaveHedInsatu1Data(UBound(strMeisaiHaveHedInsatu1))

        End If

        Finally
        ' Runs whether or not the read loop throws. The Temp1 work below uses a different
        ' connection, so the source database is not needed after this.
        DrTmp.Close()
        CmTmp.Dispose()

        If BlnDatPrtDataOpenFlg = True Then
            Call ComMjOLE.S_JetMdbCloseDataMdbPrtData()
        End If
        End Try


        ' When no order was read, the function returns 0 without touching the Temp1 tables.
        If StrAryMeisaiHedInsatu1LineCnt <> 0 Then

            StrAryMeisaiHedInsatu1LineCnt = 0
            ReDim AryIntCntMeisaiPerSeikyu(StrAryMeisaiHedInsatu1LineCnt)

            IntCntMeisaiPerTokusu = 0 '請求毎のカウント
            StrAryMeisaiHedInsatu1LineCnt = 0
            IntTokuiEdaban = 0

            ' Counting pass: AryIntCntMeisaiPerSeikyu gets one entry per order, derived by
            ' P_GetNumRoundUp from the order's number of detail entries (name continuation rows
            ' included) and IntLoopCnt. That value is later written as MaxPages. Example: for
            ' orders A, A, A, B, B the count 3 is stored for A when row 4 differs, then the count
            ' 2 for B at the last row.
            For R = 1 To UBound(AryStrOrderNo)

                IntCntMeisaiPerTokusu = IntCntMeisaiPerTokusu + 1

                If IntCntMeisaiPerTokusu = 1 Then
                    IntTokuiEdaban = CInt(AryStrOrderNo(R))
                End If

                ' A group ends when the order number changes or when the last row is reached.
                If IntTokuiEdaban <> CDbl(AryStrOrderNo(R)) _
                                                    Or R >= UBound(AryStrOrderNo) Then

                    ' Row R starts the next order, so it is not counted for this one.
                    If IntTokuiEdaban <> CDbl(AryStrOrderNo(R)) Then
                        IntCntMeisaiPerTokusu = IntCntMeisaiPerTokusu - 1
                    End If

                    StrAryMeisaiHedInsatu1LineCnt = StrAryMeisaiHedInsatu1LineCnt + 1
                    ReDim Preserve AryIntCntMeisaiPerSeikyu(StrAryMeisaiHedInsatu1LineCnt)

                    AryIntCntMeisaiPerSeikyu(StrAryMeisaiHedInsatu1LineCnt) = _
                                    MjComStringProc.P_GetNumRoundUp(IntCntMeisaiPerTokusu.ToString, IntLoopCnt)

                    IntTokuiEdaban = CInt(AryStrOrderNo(R))

                    IntCntMeisaiPerTokusu = 1

                    ' On the last row, an order that starts there has been counted as 1 and is
                    ' appended here. When the last row belongs to the running order, its count was
                    ' already appended above, and this adds one more entry. The numbering pass
                    ' never reaches that extra entry, because it advances Idx2 only on order
                    ' changes.
                    If R >= UBound(AryStrOrderNo) Then
                        StrAryMeisaiHedInsatu1LineCnt = StrAryMeisaiHedInsatu1LineCnt + 1
                        ReDim Preserve AryIntCntMeisaiPerSeikyu(StrAryMeisaiHedInsatu1LineCnt)

                        AryIntCntMeisaiPerSeikyu(StrAryMeisaiHedInsatu1LineCnt) = _
                            MjComStringProc.P_GetNumRoundUp(IntCntMeisaiPerTokusu.ToString, IntLoopCnt)

                    End If

                End If

            Next

            '---------------------------------------------------------------------------------
            'rptHANA4WPMainを空にする
            '---------------------------------------------------------------------------------

            'データベースオープン
            If ComMjOLE.PubBlnOpenModeTemp1 = False Then
                ' BlnDump records that this function opened Temp1, so it is closed at the end only
                ' in that case.
                BlnDump = True
                If ComMjOLE.P_JetMdbOpenTempMdb1 = False Then
                    Call ComMjMsgBox.S_MsgBox("データベースオープンエラー TEMP1" & ControlChars.CrLf _
                    & ComMjVariable.PubStrTmpFullName1, "S", MsgBoxStyle.OkCancel)
                    ' On an open failure, ComFrmGetStringWIdth is closed and 0 is returned.
                    ComFrmGetStringWIdth.Close()
                    Exit Function
                End If
            End If

            ' Both temporary tables are emptied before the transaction begins, so a later rollback
            ' does not bring back their old rows. If either delete fails, a message is shown,
            ' nothing is inserted and 0 is returned.
            If ComMjOLE.P_JetTempMdb1TableDelete("TmpRptHANA4WPMain") = False Then

                Call ComMjMsgBox.S_MsgBox("TmpRptHANA4WPMain DELETE 失敗 処理を中止します。", "S", MsgBoxStyle.OkCancel)

            Else

                If ComMjOLE.P_JetTempMdb1TableDelete("TmpRptHANA4WPSub") = False Then
                    Call ComMjMsgBox.S_MsgBox("TmpRptHANA4WPSub DELETE 失敗 処理を中止します。", "S", MsgBoxStyle.OkCancel)
                Else

                    '-------------------------------------------------------------------------------
                    ' 仮想DBデータ（TmpRptHANA4WPSub)  挿入
                    '-------------------------------------------------------------------------------

                    StrInsertMeisai = "INSERT INTO TmpRptHANA4WPSub"

                    ' The shared INSERT prefix lists 27 Sub columns. Every AryStrLine entry must
                    ' supply values for these columns in this order, ending with the closing
                    ' parenthesis. That holds whether the entry is built below or returned by
                    ' P_SetMemberDataDefault.
                    StrInsertMeisai = StrInsertMeisai + " ("

                    StrInsertMeisai = StrInsertMeisai + "OrderNo, "
                    StrInsertMeisai = StrInsertMeisai + "BlcNo, "
                    StrInsertMeisai = StrInsertMeisai + "BlcNoSub, "
                    StrInsertMeisai = StrInsertMeisai + "MfShohinIdKey, "
                    StrInsertMeisai = StrInsertMeisai + "Grp1, "
                    StrInsertMeisai = StrInsertMeisai + "Grp2, "
                    StrInsertMeisai = StrInsertMeisai + "Grp3, "
                    StrInsertMeisai = StrInsertMeisai + "Grp4, "
                    StrInsertMeisai = StrInsertMeisai + "HINMEI, "
                    StrInsertMeisai = StrInsertMeisai + "PRICE, "
                    StrInsertMeisai = StrInsertMeisai + "Suryo, "
                    StrInsertMeisai = StrInsertMeisai + "Unit, "
                    StrInsertMeisai = StrInsertMeisai + "BuhinMoney, "
                    StrInsertMeisai = StrInsertMeisai + "GijutsuMoney, "
                    StrInsertMeisai = StrInsertMeisai + "ShohiyoMoney, "
                    StrInsertMeisai = StrInsertMeisai + "Tax, "
                    StrInsertMeisai = StrInsertMeisai + "Pages, "
                    StrInsertMeisai = StrInsertMeisai + "MaxPages, "
                    StrInsertMeisai = StrInsertMeisai + "IkkatsuKazeiMoney, "
                    StrInsertMeisai = StrInsertMeisai + "IkkatsuNebiki, "
                    StrInsertMeisai = StrInsertMeisai + "IkkatsuHiKazeiMoney, "
                    StrInsertMeisai = StrInsertMeisai + "IkkatsuKazeiTax, "
                    StrInsertMeisai = StrInsertMeisai + "IkkatsuTaxKbn, "
                    StrInsertMeisai = StrInsertMeisai + "IkkatsuTaxRitsu, "
                    StrInsertMeisai = StrInsertMeisai + "IkkatsuSeikyuMem, "
                    StrInsertMeisai = StrInsertMeisai + "IkkatsuNyukinMem, "
                    StrInsertMeisai = StrInsertMeisai + "DateSaled) "

                    StrInsertMeisai = StrInsertMeisai + "values ("

                    ' AryStrLine index 0 stays empty, and the insert loop starts from 1.
                    IntLineCnt = 0
                    ReDim AryStrLine(IntLineCnt)

                    IntPrintPtr = 0

                    '集約ロジックループ
                    IntCntUrikake = 1
                    ' Numbering state: IntCntUrikake is the page within the current order, and
                    ' IntCntMeisaiPerTokusu is the line on that page. Idx2 is the order's entry in
                    ' AryIntCntMeisaiPerSeikyu, and IntTokuiEdaban is the current order number.
                    IntCntMeisaiPerTokusu = 0
                    Idx2 = 1
                    IntTokuiEdaban = 0
                    For P = 1 To UBound(AryStrOrderNo)

                        ' A slot is reserved for this row first. Padding for a previous order
                        ' fills that slot and appends new ones, so the row itself lands in the
                        ' last slot.
                        IntLineCnt = IntLineCnt + 1
                        ReDim Preserve AryStrLine(IntLineCnt)

                        IntPrintPtr = IntPrintPtr + 1

                        If IntPrintPtr = 1 Then
                            IntTokuiEdaban = CInt(AryStrOrderNo(P))
                        End If

                        ' A changed order number means the previous order is finished. Its last
                        ' page is filled up to IntLoopCnt lines, then the counters restart for the
                        ' new order.
                        If IntTokuiEdaban <> CDbl(AryStrOrderNo(P)) Then

                            '行数に満たない場合
                            '行数に満たない分空行を入力
                            If IntCntMeisaiPerTokusu < IntLoopCnt Then
                                For IntCnt4 = IntCntMeisaiPerTokusu + 1 To IntLoopCnt
                                    IntCntMeisaiPerTokusu = IntCntMeisaiPerTokusu + 1

                                    ' Padding rows get the previous order's number, the next
                                    ' running line number, "0", the current page and that order's
                                    ' page total. P_SetMemberDataDefault builds the values text
                                    ' from these.
                                    AryStrLine(IntLineCnt) = P_SetMemberDataDefault( _
                                                            IntTokuiEdaban.ToString, _
                                                            ((IntCntUrikake - 1) * IntLoopCnt + IntCntMeisaiPerTokusu).ToString, _
                                                            "0", _
                                                            IntCntUrikake, _
                                                            CInt(AryIntCntMeisaiPerSeikyu(Idx2)))
                                    IntLineCnt = IntLineCnt + 1
                                    ReDim Preserve AryStrLine(IntLineCnt)

                                Next

                            End If

                            IntCntUrikake = 1
                            IntCntMeisaiPerTokusu = 1
                            IntTokuiEdaban = CInt(AryStrOrderNo(P))
                            Idx2 = Idx2 + 1

                        Else

                            IntCntMeisaiPerTokusu = IntCntMeisaiPerTokusu + 1

                            If IntCntMeisaiPerTokusu > IntLoopCnt Then
                                IntCntUrikake = IntCntUrikake + 1
                                IntCntMeisaiPerTokusu = 1
                            End If


                        End If

                        ' The running number written to BlcNo is line + (page - 1) * IntLoopCnt.
                        ' It counts 1, 2, 3 continuously across the order's pages.
                        AryStrLine(IntLineCnt) = ""
                        AryStrLine(IntLineCnt) = AryStrLine(IntLineCnt) & AryStrOrderNo(P) & ", "
                        AryStrLine(IntLineCnt) = AryStrLine(IntLineCnt) & (IntCntMeisaiPerTokusu + (IntCntUrikake - 1) * IntLoopCnt) & ", "
                        ' BlcNoSub is always 1 here, and MfShohinIdKey is the value read from the
                        ' source row.
                        AryStrLine(IntLineCnt) = AryStrLine(IntLineCnt) & AryIntCntInSet(P) & ", "
                        AryStrLine(IntLineCnt) = AryStrLine(IntLineCnt) & AryIntBlcNoSub(P) & ", "
                        AryStrLine(IntLineCnt) = AryStrLine(IntLineCnt) & "'" & MjComStringProc.P_GetForDbSetString(AryStrFurigana(P)) & "', "
                        AryStrLine(IntLineCnt) = AryStrLine(IntLineCnt) & "'" & MjComStringProc.P_GetForDbSetString(AryStrHIndC(P)) & "', "
                        AryStrLine(IntLineCnt) = AryStrLine(IntLineCnt) & "'" & MjComStringProc.P_GetForDbSetString(AryStrHIndL(P)) & "', "
                        AryStrLine(IntLineCnt) = AryStrLine(IntLineCnt) & "'" & MjComStringProc.P_GetForDbSetString(AryStrFurie(P)) & "', "
                        AryStrLine(IntLineCnt) = AryStrLine(IntLineCnt) & "'" & MjComStringProc.P_GetForDbSetString(AryStrMemo1(P)) & "', "
                        AryStrLine(IntLineCnt) = AryStrLine(IntLineCnt) & "'" & MjComStringProc.P_GetForDbSetString(AryStrPriceCode(P)) & "', "
                        AryStrLine(IntLineCnt) = AryStrLine(IntLineCnt) & "'" & MjComStringProc.P_GetForDbSetString(AryStrSuryo(P)) & "', "
                        AryStrLine(IntLineCnt) = AryStrLine(IntLineCnt) & "'" & MjComStringProc.P_GetForDbSetString(AryStrUnit(P)) & "', "
                        AryStrLine(IntLineCnt) = AryStrLine(IntLineCnt) & "'" & MjComStringProc.P_GetForDbSetString(AryStrHinKei(P)) & "', "
                        AryStrLine(IntLineCnt) = AryStrLine(IntLineCnt) & "'" & MjComStringProc.P_GetForDbSetString(AryStrPriceRate(P)) & "', "
                        AryStrLine(IntLineCnt) = AryStrLine(IntLineCnt) & "'" & MjComStringProc.P_GetForDbSetString(AryStrLabelPrice(P)) & "', "
                        AryStrLine(IntLineCnt) = AryStrLine(IntLineCnt) & "'" & MjComStringProc.P_GetForDbSetString(AryStrTax(P)) & "', "


                        ' Pages is the page within the order, and MaxPages is the order's total
                        ' from the counting pass.
                        AryStrLine(IntLineCnt) = AryStrLine(IntLineCnt) & IntCntUrikake & ", "
                        AryStrLine(IntLineCnt) = AryStrLine(IntLineCnt) & AryIntCntMeisaiPerSeikyu(Idx2) & ", "
                        AryStrLine(IntLineCnt) = AryStrLine(IntLineCnt) & "" & AryDblTaxRate(P) & ", "
                        AryStrLine(IntLineCnt) = AryStrLine(IntLineCnt) & "" & AryDblGijutuPrice(P) & ", "
                        AryStrLine(IntLineCnt) = AryStrLine(IntLineCnt) & "" & AryDblBuhinPrice(P) & ", "
                        AryStrLine(IntLineCnt) = AryStrLine(IntLineCnt) & "" & AryDblShohiyoPrice(P) & ", "
                        AryStrLine(IntLineCnt) = AryStrLine(IntLineCnt) & "'" & MjComStringProc.P_GetForDbSetString(AryStrShohinKbnNm(P)) & "', "
                        AryStrLine(IntLineCnt) = AryStrLine(IntLineCnt) & "" & AryDblSagaku(P) & ", "
                        AryStrLine(IntLineCnt) = AryStrLine(IntLineCnt) & "" & AryDblNyukin(P) & ", "
                        AryStrLine(IntLineCnt) = AryStrLine(IntLineCnt) & "" & AryDblNyukinMem(P) & ", "
                        ' DateSaled is the last column and closes the values list.
                        AryStrLine(IntLineCnt) = AryStrLine(IntLineCnt) & "'" & MjComStringProc.P_GetForDbSetString(AryStrDate(P)) & "') "


                    Next

                    'ループを抜けた時点で請求書枚数が満たない場合、その分を空行で追加する
                    If IntCntMeisaiPerTokusu < IntLoopCnt Then
                        ' After the loop, the last order's final page is padded the same way. Here
                        ' the slot is appended before it is filled, because no row slot is
                        ' waiting.
                        For IntCnt4 = IntCntMeisaiPerTokusu + 1 To IntLoopCnt

                            IntLineCnt = IntLineCnt + 1
                            ReDim Preserve AryStrLine(IntLineCnt)
                            IntCntMeisaiPerTokusu = IntCntMeisaiPerTokusu + 1

                            AryStrLine(IntLineCnt) = P_SetMemberDataDefault( _
                                                    IntTokuiEdaban.ToString, _
                                                    ((IntCntUrikake - 1) * IntLoopCnt + IntCntMeisaiPerTokusu).ToString, _
                                                    "0", _
                                                    IntCntUrikake, _
                                                    CInt(AryIntCntMeisaiPerSeikyu(Idx2)))

                        Next

                    End If


                    ' トランザクション開始
                    CmTransTemp1 = ComMjOLE.PubCnectTemp1.BeginTransaction(System.Data.IsolationLevel.ReadCommitted)
                    ' Header and detail INSERTs share one ReadCommitted transaction on the Temp1
                    ' connection, so either all rows of this run are committed or none are.
                    IntErr = 0
                    Dim IntOkCnt As Integer = 0

                    ' Headers are inserted first. The first failure stops the loop and is counted
                    ' in IntErr.
                    For Idx = 1 To UBound(AryStrMainLine)

                        If Trim(AryStrMainLine(Idx) + Space(1)) <> "" Then

                            ' SQL発行
                            CmTrans = New OleDbCommand(AryStrMainLine(Idx), ComMjOLE.PubCnectTemp1)
                            CmTrans.Transaction = CmTransTemp1

                            Try
                                CmTrans.ExecuteNonQuery()
                                IntOkCnt = IntOkCnt + 1
                            Catch ex As Exception
                                IntErr = IntErr + 1
                                Exit For
                            Finally
                                CmTrans.Dispose()
                            End Try

                        End If
                    Next Idx

                    ' 処理明細
                    If IntErr = 0 Then
                        ' Details are inserted only when every header succeeded, each as the
                        ' shared prefix plus its values text. Again the first failure stops the
                        ' loop.
                        For Idx = 1 To UBound(AryStrLine)


                            If Trim(AryStrLine(Idx) + Space(1)) <> "" Then

                                ' SQL発行
                                CmTrans = New OleDbCommand(StrInsertMeisai + AryStrLine(Idx), ComMjOLE.PubCnectTemp1)
                                CmTrans.Transaction = CmTransTemp1

                                Try
                                    CmTrans.ExecuteNonQuery()
                                    IntOkCnt = IntOkCnt + 1
                                Catch ex As Exception
                                    IntErr = IntErr + 1
                                    Exit For
                                Finally
                                    CmTrans.Dispose()
                                End Try

                            End If
                        Next Idx


                    End If
                    ' 処理結果
                    If IntErr > 0 Then
                        ' 処理失敗時　Rollback
                        CmTransTemp1.Rollback()
                    Else
                        ' On commit the result is the number of header statements, one per order.
                        If IntOkCnt > 0 Then
                            ' 処理成功時　Commit
                            CmTransTemp1.Commit()
                            HntRtn = UBound(AryStrMainLine)
                        End If
                    End If

                    '********************************************************
                    'DB CLOSE
                    '********************************************************
                    If BlnDump Then
                        ' Temp1 is closed only when this function opened it.
                        Call ComMjOLE.S_JetMdbCloseTempMdb1()
                    End If

                End If

            End If
        End If

        Return HntRtn

    End Function

End Module
