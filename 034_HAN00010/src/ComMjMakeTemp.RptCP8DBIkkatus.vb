Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Module ComMjMakeTemp
    ''' <summary>
    ''' Builds the two temporary report tables for bulk invoices and returns how many billing codes
    ''' were written. It returns 0 when a table cannot be cleared, the type mode is not listed,
    ''' nothing matches, the temp database will not open, or no row is committed. The three ByRef
    ''' arrays come back with slot 0 unused and entries from index 1.
    ''' </summary>
    Public Function P_MakeTmpRptCP8DB_Ikkatus(ByVal InStrTargetYYYY As String, _
                                        ByVal InStrTargetMM As String, _
                                        ByVal InIntDateMode As Integer, _
                                        ByVal InIntTypeMode As Integer, _
                                        ByVal InStrNyukinYYYYMMDD As String, _
                                        ByRef OutStrOrderTableIndex() As String, _
                                        ByRef OutStrNyukinAddTableIndex() As String, _
                                        ByRef OutStrNyukinDelTableIndex() As String, _
                                        ByVal InIntMemberType As Integer, _
                                        ByVal InStrPrintMode As String) As Integer

        '***************************************************************************************
        '機能      : 一括請求書作表処理
        '引数      : ByVal InStrTargetYYYY As String     : 1.対象処理年
        '          : ByVal InStrTargetMM As String       : 2.対象処理月
        '          : ByVal InIntDateMode As Integer      : 3.日付印字モード
        '          : ByVal InIntTypeMode As Integer      : 4.タイプモード
        '          : ByVal InStrNyukinYYYYMMDD As String : 5.入金処理期間指定日
        '戻り値    : Integer  0:作表対象データなし
        '                   : 0以外:作表した請求先件数
        '作成      : 2011/04/12
        '***************************************************************************************
        Dim blnCallExitSubFlg As Boolean
        ' TaxHasuShori and TaxKbn are handed to P_GetZeiritu and read afterwards as the
        ' report-wide settings. TaxKbn steers every amount conversion below, while TaxHasuShori is
        ' only written to the TaxHasuShori column of each header row.
        Dim TaxHasuShori As Integer
        Dim TaxKbn As Integer
        ' blnLoopExit ends the wrapping loop once every character of the current text piece has
        ' been placed on a line. It is reset to False before each piece.
        Dim blnLoopExit As Boolean
        Dim blnDataExist As Boolean
        ' objCmd runs the single SELECT on PubCnDat. It is disposed in the Finally block after the
        ' reader is closed.
        Dim objCmd As OleDbCommand

        '請求先別
        Dim strBillCode() As String
        ' Per-billing-code arrays: index n describes the n-th distinct billing code in the order
        ' its first row was read. UBound(strBillCode) is the value returned after a successful
        ' commit.
        Dim strTopRight1() As String
        Dim strTopRight2() As String
        ' IntCustomerCd keeps the CustomerCd of the code's first order as an integer and is
        ' written unquoted into the CustomerCd column.
        Dim IntCustomerCd() As Integer
        Dim strCutomerName() As String
        Dim strCustomerKana() As String
        Dim strEigPoint() As String
        Dim strDepartname() As String
        Dim strCutomerCityCd() As String
        Dim strCutomerPostNo() As String
        Dim strCutomerAddress1() As String
        Dim strCutomerAddress2() As String
        Dim strCutomerAddress3() As String
        Dim strCutomerTelNo() As String
        Dim strNotes() As String
        Dim strCustomerStaff() As String
        ' strCustomerStaff and IntStaffCd are set to "" and 0 for each billing code, so the
        ' StaffName and StaffCd columns of the header rows come out blank and 0.
        Dim IntStaffCd() As Integer
        Dim strHanbaiKbnNm() As String
        ' strBillingCd holds the same text as strBillCode. It is the value handed to the customer,
        ' balance and payment lookups and written to the BillingCd column.
        Dim strBillingCd() As String    '請求先コード
        ' strYobiMemo0 receives the text that P_TopRightMake leaves in strWorkTopRight, and
        ' strYobiMemo1 the tax label chosen from TaxKbn.
        Dim strYobiMemo0() As String
        Dim strYobiMemo1() As String
        ' dblShohizei sums TotalTaxGaku over the billing code's orders and goes into
        ' ShohizeiMoney. It is added into the request total only when TaxKbn is 0.
        Dim dblShohizei() As Double
        Dim strYobiMemo2() As String
        Dim strYobiMemo3() As String
        Dim strYobiMemo4() As String
        Dim strYobiMemo5() As String
        Dim strYobiMemo6() As String
        Dim strYobiMemo7() As String
        Dim strYobiMemo8() As String
        Dim strYobiMemo9() As String
        '一括表示用
        Dim dblIkkatsuZenZan() As Double
        ' For each billing code, dblIkkatsuNyukin is the payment sum for the period and
        ' dblIkkatsuZan is the previous request minus that sum. dblIkkatsuUri is the summed order
        ' totals, and dblIkkatsuSeikyu is the request total rebuilt after each order. All four are
        ' written unquoted to the Ikkatsu columns of the header row.
        Dim dblIkkatsuNyukin() As Double
        Dim dblIkkatsuZan() As Double
        Dim dblIkkatsuUri() As Double
        Dim dblIkkatsuSeikyu() As Double
        ' IntBlcNo holds, per billing code, the P_GetNumRoundUp result for its line count and
        ' IntMaxLine. It is filled after the read loop and written as MaxPages on that code's
        ' detail and padding rows.
        Dim IntBlcNo() As Integer

        '明細別
        Dim strTmpKey() As String
        ' IntTmpCount records each line entry's own index.
        Dim IntTmpCount() As Integer
        Dim IntTmpMeisaiCount() As Integer
        ' IntOrderNoMax is the order number of the order a line entry belongs to, so the wrapped
        ' and continuation lines of one order carry the same number into MfShohinIdKey.
        Dim IntOrderNoMax() As Integer
        Dim strGrp1() As String
        Dim strGrp2() As String
        Dim strGrp3() As String
        Dim strGrp4() As String
        ' strHinmei is the text of one printed line after wrapping, with the two-space indent
        ' already included where it applies.
        Dim strHinmei() As String
        Dim strPrice() As String
        Dim strSuryo() As String
        Dim strUnit() As String
        Dim strBuhinMoney() As String
        Dim strGijutsuMoney() As String
        Dim strShohiyoMoney() As String
        Dim strTax() As String
        ' dblKazeiTotal, dblHikazeTotal, dblKazeiSoukei and dblTaxRitsu2 carry the order's taxable
        ' total, non-taxable total, tax and rate on the order's first entry and 0 on the other
        ' entries. Each order's figures therefore appear once in the detail table.
        Dim dblKazeiTotal() As Double
        Dim dblShoukei() As Double
        Dim dblHikazeTotal() As Double
        Dim dblKazeiSoukei() As Double
        Dim strKazei() As String
        Dim dblTaxRitsu2() As Double
        ' dblTax feeds IkkatsuSeikyuMem. It holds the converted order total on a type 1 or 3
        ' headline, 0 on a detailed headline, the item's amount on an item's first line, and 0 on
        ' continuation lines.
        Dim dblTax() As Double
        Dim dblNyukinMem() As Double
        ' datDateSaled1 holds the sale date text for an order's headline and for each item's first
        ' line, and ChrW(27) for the other entries.
        Dim datDateSaled1() As String

        '請求関連情報（明細）
        Dim strMeisaiLine() As String
        ' The strMeisai arrays hold one order's pieces in parallel: text, price, quantity, unit,
        ' amount and tax mark. Slot 0 is the headline, and the arrays are rebuilt for each order.
        Dim strMeisaiPrice() As String
        Dim strMeisaiSuryo() As String
        Dim strMeisaiUnit() As String
        Dim strMeisaiSeikyu() As String
        Dim strMeisaiTax() As String

        ' arrDenpyouNum and arrDenpyouDy receive the add-list entries from
        ' P_GetTransDtUrikakeNyukinSumOutIndex, and arrDenpyouNum2 and arrDenpyouDy2 the
        ' delete-list entries. Only indexes from 1 are copied out.
        Dim arrDenpyouNum() As String
        Dim arrDenpyouDy() As Integer
        Dim arrDenpyouNum2() As String
        Dim arrDenpyouDy2() As Integer

        ' dblNeedCountWork is the width P_GetNeedPrintWidthTextVer reports for a candidate line.
        ' The line is accepted when that width is not larger than dblCharCount, the limit chosen
        ' from the type mode.
        Dim dblNeedCountWork As Double
        Dim dblCharCount As Double
        ' dblTaxTtlMaeRitsu and dblTaxTtlMaeZei hold the current order's converted total and its
        ' TotalTaxGaku from the tax block until they are added to the billing code's sums. The
        ' next order overwrites them.
        Dim dblTaxTtlMaeRitsu As Double
        Dim dblTaxTtlMaeZei As Double
        ' TaxRitsu is the rate returned by P_GetZeiritu and is written to the TaxRitsu column of
        ' every header row.
        Dim TaxRitsu As Double

        Dim objDr As OleDbDataReader
        Dim datSysDate As DateTime
        ' strWorkTopRight is cleared before each P_TopRightMake call and copied into strYobiMemo0
        ' after it.
        Dim strWorkTopRight As String

        ' IntEdaMaxVal counts entries in the writing pass. Its only effect is to take the first
        ' entry's billing code as the starting group.
        Dim IntEdaMaxVal As Integer
        ' IntLenMoto is the full length of the piece being wrapped. IntLenGet, the number of
        ' characters placed so far, is compared with it to end the loop.
        Dim IntLenMoto As Integer
        ' IntBaseFirst holds, as an integer, the billing code of the group being counted or
        ' written, so a change of code can be seen line by line.
        Dim IntBaseFirst As Integer

        '配列インデックス用
        Dim IntC As Integer
        ' IntD is the loop variable for padding rows and also receives the return value of
        ' P_GetFullMemberForIkkatsu.
        Dim IntD As Integer
        ' IntErrorCount becomes 1 when an insert throws. A nonzero count means a rollback and a
        ' return value of 0.
        Dim IntErrorCount As Integer
        ' IntMemberRecCount is the highest line entry in use. It grows by one for each order, each
        ' extra text piece and each extra wrapped line.
        Dim IntMemberRecCount As Integer
        ' IntRecCount counts distinct billing codes during the read loop. It is then reused as the
        ' 1-based group index in both the page-count pass and the writing pass.
        Dim IntRecCount As Integer
        Dim IntP As Integer
        ' IntRecCountCommitCheck counts executed inserts, so that an empty batch is not committed.
        Dim IntRecCountCommitCheck As Integer
        ' IntMeisaiOutCount is the last used slot of strMeisaiValues, including the blank padding
        ' rows.
        Dim IntMeisaiOutCount As Integer
        Dim IntLenLineData As Integer
        Dim IntLenGet As Integer
        ' IntBlcNoCount is a line position. In the first pass it counts the current code's lines;
        ' in the writing pass it is the line within the current page.
        Dim IntBlcNoCount As Integer
        ' IntMaxLine is the number of detail lines per page. It drives the page counts, the page
        ' breaks and how many blank rows are padded.
        Dim IntMaxLine As Integer
        ' IntLumpMeisaiCount indexes strMeisaiLine: 0 is the order headline and higher values are
        ' detail items.
        Dim IntLumpMeisaiCount As Integer
        Dim IntLineNo As Integer
        ' IntRecNoDest is the billing code index that the current order's totals are added to. It
        ' is found by search or set to the index of a newly added code.
        Dim IntRecNoDest As Integer
        ' IntKeyAdrsJoho and IntKeyAdrsJohoDel are the last used indexes of the add and delete
        ' lists returned ByRef.
        Dim IntKeyAdrsJoho As Integer
        Dim IntKeyAdrsJohoDel As Integer
        ' IntMemberRecCountMax is the last used index of OutStrOrderTableIndex. That list grows
        ' once per order, unlike the line entries.
        Dim IntMemberRecCountMax As Integer
        ' IntPageCount is the page within the current billing code. It restarts at 1 for each code
        ' and is written to Pages.
        Dim IntPageCount As Integer
        ' IntStartPoint is where the untaken rest of the current piece begins.
        Dim IntStartPoint As Integer
        Dim IntQ As Integer

        ' The _D address parts are loaded per billing code, from the order row or from
        ' P_GetTransCustomer, and combined into the three address lines. Only the current code's
        ' values are held.
        Dim strCutomerBanchi_D As String    'カスタマー住所番地以降
        Dim strCutomerBuillName_D As String 'カスタマー住所ビル名
        Dim strCutomerChoikiName_D As String  '顧客住所町域名
        Dim strCutomerCityName_D As String  '顧客住所市名
        Dim strCutomerPrefName_D As String  '顧客住所都道府県名
        Dim strCutomerRoomNo_D As String    'カスタマー住所ルームナンバー
        ' strKbnCustomer decides the honorific when there is neither a company nor a department
        ' line: "1" gives 様 and anything else 御中.
        Dim strKbnCustomer As String  '顧客区分

        ' strKName holds, per billing code, everything after "values (" for one header insert;
        ' index n pairs with strBillCode(n).
        Dim strKName() As String
        ' strMeisaiValues holds the values part of each detail insert, including the blank padding
        ' rows from P_SetMemberDataDefault. Slot 0 stays empty.
        Dim strMeisaiValues() As String
        Dim strSQLFrom As String

        ' The five transfer strings fill Furikomi1 to Furikomi5 of every header row: the title
        ' first, then four lines built from the P_JishaJohoRead fields.
        Dim strFurikomiSakiTitle As String
        Dim strFurikomiSaki1 As String
        Dim strFurikomiSaki2 As String
        Dim strFurikomiSaki3 As String
        Dim strFurikomiSaki4 As String

        ' strSeikyuOutData and strMeisaiOutData are fixed INSERT prefixes. Each row's values part
        ' is appended to them when its command is built.
        Dim strSeikyuOutData As String
        Dim strMeisaiOutData As String
        ' The company name, post number, address, phone and staff name are read once and written
        ' unchanged into every header row.
        Dim strJishaAddress1 As String
        Dim strJishaAddress2 As String
        Dim strJishaAddress3 As String
        Dim strJishaName1 As String
        Dim strJishaName2 As String
        Dim strJishaPostNo As String
        Dim strJishaTel As String
        Dim strStaffShimei As String

        ' strSQLOrder, strSQLFrom and strSQLWhere are built separately and joined onto strSQL just
        ' before the reader is opened.
        Dim strSQLOrder As String
        Dim strSQL As String
        Dim strTableNameMain As String
        ' strStampYmd is the month-end date of the target month, used as the upper limit for sale
        ' dates.
        Dim strStampYmd As String
        Dim strTableNameMember As String
        Dim strTableNameF As String

        ' strTaxKbn is the tax label stored in YobiMemo1. strHead1 is the amount-basis note stored
        ' in TaxInfo for member type 2.
        Dim strTaxKbn As String '消費税区分
        Dim strHead1 As String '表示ヘッダー１
        ' strNyukinAlert is appended to YobiMemo2 after the run settings.
        Dim strNyukinAlert As String

        ' varTmpSplit is reused three ways: for the company fields, for the customer fields from
        ' P_GetTransCustomer, and for the wrapped lines of one piece.
        Dim varTmpSplit() As String
        ' varTmpSplit1 holds the pieces of one strMeisaiLine entry after splitting on CR.
        Dim varTmpSplit1() As String
        Dim strStrWork As String
        Dim strSQLWhere As String

        ' objTransaction wraps all writes to the temp tables, so they are committed or rolled back
        ' together.
        Dim objTransaction As OleDbTransaction
        ' objCmdW and objCmdW2 are created and disposed per row, for the header and the detail
        ' inserts.
        Dim objCmdW As OleDbCommand
        Dim objCmdW2 As OleDbCommand

        ' Every early exit leaves the return value at 0. A count is set only after a commit at
        ' 1432.
        P_MakeTmpRptCP8DB_Ikkatus = 0

        '初期処理
        If P_JetTempMdb1TableDelete("TmpRptHANA4WPMain") = False Then

            ' The message is shown before returning, so the user learns that nothing was built.
            S_MsgBox("TmpRptHANA4WPMain DELETE 失敗 処理を中止します。", "S", 1)

            Return 0

        End If

        ' The second table is cleared only after the first succeeded. If clearing fails here,
        ' TmpRptHANA4WPMain has already been emptied.
        If P_JetTempMdb1TableDelete("TmpRptHANA4WPSub") = False Then

            S_MsgBox("TmpRptHANA4WPSub DELETE 失敗 処理を中止します。", "S", 1)

            Return 0

        End If

        '消費税関連処理
        TaxRitsu = P_GetZeiritu(1, TaxKbn, TaxHasuShori)

        ' TaxKbn from P_GetZeiritu sets the basis for the whole report. With 0 the amounts are
        ' tax-exclusive and tax is added to the request total. Any other value makes them
        ' tax-inclusive.
        If TaxKbn = 0 Then
            ' The label goes to YobiMemo1 of each header row, and strHead1 goes to TaxInfo when
            ' the member type is 2.
            strTaxKbn = "消費税等"
            strHead1 = "※金額は税抜金額です。"
        Else
            strTaxKbn = "内消費税等"
            strHead1 = "※金額は税込金額です。"
        End If

        ' The header loop sets this again for every billing code, and there only type 2 keeps the
        ' note.
        If InIntMemberType = 1 Or InIntMemberType = 3 Then
            strNyukinAlert = ""
        Else
            strNyukinAlert = "※区分の * 印は課税対象です。"
        End If

        ' The SQL compares this as text with Format$(DateSaled,'yyyymmdd'), so it must come out as
        ' the same eight-digit form for the comparison to order correctly.
        strStampYmd = P_DateFormat2(P_GetDateFinishDay(InStrTargetYYYY & "/" & InStrTargetMM & "/01"), 201)

        ' These names are spliced into every column reference of the query, so a change here
        ' changes the whole SQL text.
        strTableNameMain = "TblDtOrderMain"
        strTableNameMember = "TblDtOrderMember"

        strTableNameF = "TblDtUrikakeDataCP8"

        '使用用紙サイズ取得
        Select Case InIntTypeMode
            Case 201, 202, 203, 204
                ' margine.ini is read from PubStrCurrentPath with a key built from
                ' ObjCnAppKeyHaedCP8DB and the mode number. A value of "0" gives 33 lines per page
                ' and any other value 28.
                If P_IniRead(PubStrCurrentPath & "margine.ini", ObjCnAppKeyHaedCP8DB & InIntTypeMode.ToString, ObjCnKeyRptType, "0") = "0" Then
                    IntMaxLine = 33
                Else
                    IntMaxLine = 28
                End If
                ' Types 201 to 204 wrap at a width of 410 as measured by
                ' P_GetNeedPrintWidthTextVer.
                dblCharCount = 410
                '一括用
            Case 221, 222, 224
                ' Types 221, 222 and 224 use a fixed 41 lines per page and a narrower width of
                ' 372, with no ini lookup.
                IntMaxLine = 41
                dblCharCount = 372

            ' Any other type mode returns 0 after both temp tables have already been cleared.
            Case Else
                Return 0
        End Select


        datSysDate = DateTime.Now
        ' The company data is read once per run and split into fields for the transfer, name,
        ' address and phone lines.
        strStrWork = P_JishaJohoRead()
        ' P_JishaJohoRead must return at least 17 tab-separated fields, because indexes up to 16
        ' are read.
        varTmpSplit = strStrWork.Split(vbTab)

        '表示名取得
        strFurikomiSakiTitle = "(お振込先)"

        '振込先取得
        strFurikomiSaki1 = varTmpSplit(9) & Space(1) & varTmpSplit(10)
        strFurikomiSaki2 = varTmpSplit(14) & Space(1) & varTmpSplit(11)
        strFurikomiSaki3 = varTmpSplit(12)
        strFurikomiSaki4 = varTmpSplit(13)

        strJishaName1 = varTmpSplit(0)
        strJishaName2 = varTmpSplit(1)
        ' The post number gets the 〒 mark in front, like the customer post number.
        strJishaPostNo = "〒" & varTmpSplit(2)

        ' The company address follows the same 24-character splitting as the customer address at
        ' 662.
        strStrWork = varTmpSplit(3) & varTmpSplit(4) & varTmpSplit(5) & varTmpSplit(6)

        If strStrWork.Length <= 24 Then
            strJishaAddress1 = strStrWork
            strJishaAddress2 = ""
            strJishaAddress3 = ""
        Else
            strStrWork = varTmpSplit(3) & varTmpSplit(4) & varTmpSplit(5)

            If strStrWork.Length <= 24 Then
                strJishaAddress1 = strStrWork
                strJishaAddress2 = P_GetStringRight(StrConv(Space(24), VbStrConv.Wide) & varTmpSplit(6), 23)
                strJishaAddress3 = ""
            Else
                ' When fields 3 to 5 alone exceed 24 characters, the lines become fields 3 and 4
                ' together, then field 5, then field 6.
                strJishaAddress1 = varTmpSplit(3) & varTmpSplit(4)
                strJishaAddress2 = varTmpSplit(5)
                strJishaAddress3 = varTmpSplit(6)
            End If
        End If

        ' Phone and fax fields are joined with one space and go into JishaTelFax.
        strJishaTel = varTmpSplit(7) & Space(1) & varTmpSplit(8)

        ' Field 16 is written to UserNmTopInfo of every header row.
        strStaffShimei = varTmpSplit(16)

        '明細データ取得
        strSQL = "SELECT "
        ' For BillKubun 2 the order's own customer is billed. Otherwise the billing code comes
        ' from TblMfCustomer joined on the order's BillingCd.
        strSQL = strSQL & "IIf(" & strTableNameMain & ".BillKubun='2'," & strTableNameMain & ".CustomerCd,TblMfCustomer.CustomerCd) AS BILL_CD, "

        strSQL = strSQL & strTableNameMain & ".DateSeikyu, "
        strSQL = strSQL & strTableNameMain & ".DateSaled, "
        strSQL = strSQL & strTableNameMain & ".DatePrintSeikyusho,"
        strSQL = strSQL & strTableNameMain & ".DateNoki,"
        strSQL = strSQL & strTableNameMain & ".OrderNo, "
        strSQL = strSQL & strTableNameMain & ".ReportType, "
        strSQL = strSQL & strTableNameMain & ".TotalGokeiGaku, "
        strSQL = strSQL & strTableNameMain & ".TotalZeinukiGaku, "
        strSQL = strSQL & strTableNameMain & ".TotalKazeiTaishoGaku, "
        strSQL = strSQL & strTableNameMain & ".TotalHikazeiTaishoGaku, "
        ' The alias is the name used when the order's own rate is read for dblTaxRitsu2 and for
        ' P_GetFullMemberForIkkatsu.
        strSQL = strSQL & strTableNameMain & ".TaxRitsu as TaxRitsuMain, "
        strSQL = strSQL & strTableNameMain & ".TaxKbn, "
        strSQL = strSQL & strTableNameMain & ".TaxHasuShori, "
        strSQL = strSQL & strTableNameMain & ".TotalTaxGaku, "
        strSQL = strSQL & strTableNameMain & ".TotalGijutsu, "
        strSQL = strSQL & strTableNameMain & ".TotalBuhin, "
        strSQL = strSQL & strTableNameMain & ".TotalSonota, "
        strSQL = strSQL & strTableNameMain & ".TotalZeiHoken, "
        strSQL = strSQL & strTableNameMain & ".TotalNebiki, "
        strSQL = strSQL & strTableNameMain & ".TotalGenka, "

        strSQL = strSQL & strTableNameMain & ".CarName, "
        strSQL = strSQL & strTableNameMain & ".CarKindNm, "
        strSQL = strSQL & strTableNameMain & ".GradeType, "
        strSQL = strSQL & strTableNameMain & ".Katashiki, "
        strSQL = strSQL & strTableNameMain & ".RikuunKyoku, "
        strSQL = strSQL & strTableNameMain & ".NumPlateNum1, "
        strSQL = strSQL & strTableNameMain & ".NumPlateKigo, "
        strSQL = strSQL & strTableNameMain & ".NumPlateNum2, "
        strSQL = strSQL & strTableNameMain & ".ShadaiBango, "
        strSQL = strSQL & strTableNameMain & ".SokoKyori, "
        strSQL = strSQL & strTableNameMain & ".KatashikiNo, "
        strSQL = strSQL & strTableNameMain & ".RuibetsuNo, "
        strSQL = strSQL & strTableNameMain & ".ShonenGengo, "
        strSQL = strSQL & strTableNameMain & ".ShonenNen, "
        strSQL = strSQL & strTableNameMain & ".ShonenTuki, "
        strSQL = strSQL & strTableNameMain & ".DateShaken, "
        strSQL = strSQL & strTableNameMain & ".GendokiKatashiki, "
        strSQL = strSQL & strTableNameMain & ".DateToroku, "

        strSQL = strSQL & strTableNameMain & ".CustomerCd, "
        strSQL = strSQL & strTableNameMain & ".CutomerName, "
        strSQL = strSQL & strTableNameMain & ".CustomerKana, "
        strSQL = strSQL & strTableNameMain & ".CustomerGroupName, "
        strSQL = strSQL & strTableNameMain & ".CustomerStaffName, "
        strSQL = strSQL & strTableNameMain & ".CutomerCityCd, "
        strSQL = strSQL & strTableNameMain & ".CutomerPostNo, "
        strSQL = strSQL & strTableNameMain & ".CutomerPrefName, "
        strSQL = strSQL & strTableNameMain & ".CutomerCityName, "
        strSQL = strSQL & strTableNameMain & ".CutomerChoikiName, "
        strSQL = strSQL & strTableNameMain & ".CutomerBanchi, "
        strSQL = strSQL & strTableNameMain & ".CutomerBuillName, "
        strSQL = strSQL & strTableNameMain & ".CutomerRoomNo, "
        strSQL = strSQL & strTableNameMain & ".CutomerTelNo, "
        strSQL = strSQL & strTableNameMain & ".CutomerTel_InSideNo, "
        strSQL = strSQL & strTableNameMain & ".CutomerTel_CellNo, "
        strSQL = strSQL & strTableNameMain & ".CutomerTel_FaxNo, "

        strSQL = strSQL & strTableNameMain & ".CustomerCarId, "

        strSQL = strSQL & strTableNameMain & ".KbnCustomer, "
        strSQL = strSQL & strTableNameMain & ".Notes, "
        strSQL = strSQL & strTableNameMain & ".StaffName, "
        strSQL = strSQL & strTableNameMain & ".StaffCd, "
        strSQL = strSQL & strTableNameMain & ".YushoMushoKbn, "
        strSQL = strSQL & strTableNameMain & ".DatePrintShijisho, "
        strSQL = strSQL & strTableNameMain & ".BillKubun, "

        strSQL = strSQL & strTableNameMain & ".BlanchNo, "
        strSQL = strSQL & strTableNameMain & ".BillingCd, "

        strSQL = strSQL & strTableNameMain & ".HanbaiKbn, "

        ' HeadString is the order's own head text, placed under the headline for member type 1.
        strSQL = strSQL & strTableNameMain & ".YobiText1 as HeadString, "
        strSQL = strSQL & strTableNameMain & ".YobiNum1 as BillKubunCst, "
        strSQL = strSQL & strTableNameMain & ".DeleteFlg "

        ' A LEFT JOIN keeps an order whose BillingCd has no TblMfCustomer row. BILL_CD is then
        ' Null unless BillKubun is 2.
        strSQLFrom = "FROM " & strTableNameMain & " LEFT JOIN TblMfCustomer ON "
        strSQLFrom = strSQLFrom & strTableNameMain & ".BillingCd = TblMfCustomer.CustomerCd "

        ' Rows must be undeleted, have a sale date, and have a sale date no later than the month
        ' end. BillKubun 2, and BillKubun 3 with YobiNum1 = 2, are taken when the invoice was
        ' never printed, whatever the month. They are also taken when it was printed and BillYear
        ' and BillMonth match the target. Appending '' turns Null into an empty string, so Null
        ' and blank are treated alike.
        strSQLWhere = " WHERE("

        ' DeleteFlg is compared as the text '0'.
        strSQLWhere = strSQLWhere & "(" & strTableNameMain & ".DeleteFlg='0') And "

        strSQLWhere = strSQLWhere & "(TRIM(" & strTableNameMain & ".DateSaled & '') <>'') And "

        strSQLWhere = strSQLWhere & "(Format$(TRIM(" & strTableNameMain & ".DateSaled & ''),'yyyymmdd')<='" & strStampYmd & "')  AND "
        strSQLWhere = strSQLWhere & "("
        strSQLWhere = strSQLWhere & "((TRIM(" & strTableNameMain & ".DatePrintSeikyusho & '')='') AND "
        strSQLWhere = strSQLWhere & "(" & strTableNameMain & ".BillKubun='2')) OR "

        strSQLWhere = strSQLWhere & "((TRIM(" & strTableNameMain & ".DatePrintSeikyusho & '')<>'') AND "
        strSQLWhere = strSQLWhere & "(" & strTableNameMain & ".BillKubun='2') AND "
        ' CInt drops any leading zero, so "04" matches a numeric month 4. A non-numeric year or
        ' month throws here.
        strSQLWhere = strSQLWhere & "(" & strTableNameMain & ".BillYear=" & CInt(InStrTargetYYYY) & ") AND "
        strSQLWhere = strSQLWhere & "(" & strTableNameMain & ".BillMonth=" & CInt(InStrTargetMM) & ")) OR "

        ' A BillKubun 3 order qualifies only when YobiNum1 is 2, whether or not it was printed.
        strSQLWhere = strSQLWhere & "((TRIM(" & strTableNameMain & ".DatePrintSeikyusho & '') ='') AND "
        strSQLWhere = strSQLWhere & "(" & strTableNameMain & ".BillKubun='3') AND "
        strSQLWhere = strSQLWhere & "(" & strTableNameMain & ".YobiNum1=2)) OR "

        strSQLWhere = strSQLWhere & "((TRIM(" & strTableNameMain & ".DatePrintSeikyusho & '')<>'') AND "
        strSQLWhere = strSQLWhere & "(" & strTableNameMain & ".BillKubun='3') AND "
        strSQLWhere = strSQLWhere & "(" & strTableNameMain & ".YobiNum1=2) AND "
        strSQLWhere = strSQLWhere & "(" & strTableNameMain & ".BillYear=" & CInt(InStrTargetYYYY) & ") AND "
        strSQLWhere = strSQLWhere & "(" & strTableNameMain & ".BillMonth=" & CInt(InStrTargetMM) & "))"

        ' This closes the group of four alternatives, and the next parenthesis closes the WHERE
        ' clause.
        strSQLWhere = strSQLWhere & ")"

        strSQLWhere = strSQLWhere & ")"

        ' This must repeat the BILL_CD expression exactly. The page passes that start at 1062 and
        ' 1328 see a new billing code only by comparing each line with the one before it, so all
        ' rows of one code have to arrive together. Within a code, lines follow sale date and then
        ' order number.
        strSQLOrder = " ORDER BY IIf(" & strTableNameMain & ".BillKubun='2'," & strTableNameMain & ".CustomerCd,TblMfCustomer.CustomerCd), " & _
                      strTableNameMain & ".DateSaled ," & _
                      strTableNameMain & ".OrderNo; "

        ' All values are spliced into the text, so the statement runs without parameters.
        strSQL = strSQL & strSQLFrom & strSQLWhere & strSQLOrder

        ' PubCnDat must already be open when this runs.
        objCmd = New OleDbCommand(strSQL, PubCnDat)
        objDr = objCmd.ExecuteReader()

        ' IntRecCount starts at 0, so the ReDims below make one-slot arrays with slot 0 unused.
        IntRecCount = 0

        ' Billing code arrays use slot 0 as unused and hold entries from 1. Every array in this
        ' group must be grown together at 518.
        ReDim strBillCode(IntRecCount)
        ReDim strTopRight1(IntRecCount)
        ReDim strTopRight2(IntRecCount)
        ReDim IntCustomerCd(IntRecCount)
        ReDim strCutomerName(IntRecCount)
        ReDim strCustomerKana(IntRecCount)
        ReDim strEigPoint(IntRecCount)
        ReDim strDepartname(IntRecCount)
        ReDim strCutomerCityCd(IntRecCount)
        ReDim strCutomerPostNo(IntRecCount)
        ReDim strCutomerAddress1(IntRecCount)
        ReDim strCutomerAddress2(IntRecCount)
        ReDim strCutomerAddress3(IntRecCount)
        ReDim strCutomerTelNo(IntRecCount)
        ReDim strNotes(IntRecCount)
        ReDim strCustomerStaff(IntRecCount)
        ReDim IntStaffCd(IntRecCount)
        ReDim strHanbaiKbnNm(IntRecCount)
        ReDim strBillingCd(IntRecCount) '請求先コード
        ReDim strYobiMemo0(IntRecCount)
        ReDim strYobiMemo1(IntRecCount)
        ReDim dblShohizei(IntRecCount)
        ReDim strYobiMemo2(IntRecCount)
        ReDim strYobiMemo3(IntRecCount)
        ReDim strYobiMemo4(IntRecCount)
        ReDim strYobiMemo5(IntRecCount)
        ReDim strYobiMemo6(IntRecCount)
        ReDim strYobiMemo7(IntRecCount)
        ReDim strYobiMemo8(IntRecCount)
        ReDim strYobiMemo9(IntRecCount)
        ReDim dblIkkatsuZenZan(IntRecCount)
        ReDim dblIkkatsuNyukin(IntRecCount)
        ReDim dblIkkatsuZan(IntRecCount)
        ReDim dblIkkatsuUri(IntRecCount)
        ReDim dblIkkatsuSeikyu(IntRecCount)
        ReDim IntBlcNo(IntRecCount)

        IntMemberRecCount = 0

        ' Line entries start at 1. Each order adds one entry, and each further piece and wrapped
        ' line adds another. All arrays in this group must grow together at 724, 893 and 980, and
        ' a new one needs a ReDim at all four places.
        ReDim strTmpKey(IntMemberRecCount)
        ReDim IntTmpCount(IntMemberRecCount)
        ReDim IntTmpMeisaiCount(IntMemberRecCount)
        ReDim IntOrderNoMax(IntMemberRecCount)
        ReDim strGrp1(IntMemberRecCount)
        ReDim strGrp2(IntMemberRecCount)
        ReDim strGrp3(IntMemberRecCount)
        ReDim strGrp4(IntMemberRecCount)
        ReDim strHinmei(IntMemberRecCount)
        ReDim strPrice(IntMemberRecCount)
        ReDim strSuryo(IntMemberRecCount)
        ReDim strUnit(IntMemberRecCount)
        ReDim strBuhinMoney(IntMemberRecCount)
        ReDim strGijutsuMoney(IntMemberRecCount)
        ReDim strShohiyoMoney(IntMemberRecCount)
        ReDim strTax(IntMemberRecCount)
        ReDim dblKazeiTotal(IntMemberRecCount)
        ReDim dblShoukei(IntMemberRecCount)
        ReDim dblHikazeTotal(IntMemberRecCount)
        ReDim dblKazeiSoukei(IntMemberRecCount)
        ReDim strKazei(IntMemberRecCount)
        ReDim dblTaxRitsu2(IntMemberRecCount)
        ReDim dblTax(IntMemberRecCount)
        ReDim dblNyukinMem(IntMemberRecCount)
        ReDim datDateSaled1(IntMemberRecCount)

        ' IntBaseFirst is reset again before each later pass.
        IntBaseFirst = 0

        IntMemberRecCountMax = 0
        ' The three ByRef lists are replaced with one-slot arrays at the start, so whatever the
        ' caller passed in is discarded. A run with no matches leaves each list at UBound 0.
        ReDim OutStrOrderTableIndex(IntMemberRecCountMax)
        IntKeyAdrsJoho = 0
        ReDim OutStrNyukinAddTableIndex(IntKeyAdrsJoho)
        IntKeyAdrsJohoDel = 0
        ReDim OutStrNyukinDelTableIndex(IntKeyAdrsJohoDel)

        ' The Try has only a Finally, so an exception in the loop still closes the reader and
        ' command and then reaches the caller.
        Try
        Do Until objDr.Read = False

            ' HasRows is true whenever Read has just returned a row, so each row read enters this
            ' block.
            If objDr.HasRows Then

                ' A return value of 0 is treated as a code not yet listed. Otherwise the index
                ' found becomes the group that this order's totals are added to.
                IntRecNoDest = P_SearchBillCodeIndex(strBillCode, objDr("BILL_CD").ToString)

                ' A new billing code enters here. Its header fields are built from this row, and
                ' the block ends by pointing IntRecNoDest at the new index.
                If IntRecNoDest = 0 Then

                    IntRecCount = IntRecCount + 1

                    ' Every per-code array is extended by one slot; Preserve keeps the codes
                    ' already collected.
                    ReDim Preserve strBillCode(IntRecCount)
                    ReDim Preserve strTopRight1(IntRecCount)
                    ReDim Preserve strTopRight2(IntRecCount)
                    ReDim Preserve IntCustomerCd(IntRecCount)
                    ReDim Preserve strCutomerName(IntRecCount)
                    ReDim Preserve strCustomerKana(IntRecCount)
                    ReDim Preserve strEigPoint(IntRecCount)
                    ReDim Preserve strDepartname(IntRecCount)
                    ReDim Preserve strCutomerCityCd(IntRecCount)
                    ReDim Preserve strCutomerPostNo(IntRecCount)
                    ReDim Preserve strCutomerAddress1(IntRecCount)
                    ReDim Preserve strCutomerAddress2(IntRecCount)
                    ReDim Preserve strCutomerAddress3(IntRecCount)
                    ReDim Preserve strCutomerTelNo(IntRecCount)
                    ReDim Preserve strNotes(IntRecCount)
                    ReDim Preserve strCustomerStaff(IntRecCount)
                    ReDim Preserve IntStaffCd(IntRecCount)
                    ReDim Preserve strHanbaiKbnNm(IntRecCount)
                    ReDim Preserve strBillingCd(IntRecCount)
                    ReDim Preserve strYobiMemo0(IntRecCount)
                    ReDim Preserve strYobiMemo1(IntRecCount)
                    ReDim Preserve dblShohizei(IntRecCount)
                    ReDim Preserve strYobiMemo2(IntRecCount)
                    ReDim Preserve strYobiMemo3(IntRecCount)
                    ReDim Preserve strYobiMemo4(IntRecCount)
                    ReDim Preserve strYobiMemo5(IntRecCount)
                    ReDim Preserve strYobiMemo6(IntRecCount)
                    ReDim Preserve strYobiMemo7(IntRecCount)
                    ReDim Preserve strYobiMemo8(IntRecCount)
                    ReDim Preserve strYobiMemo9(IntRecCount)
                    '一括ここから
                    ReDim Preserve dblIkkatsuZenZan(IntRecCount)
                    ReDim Preserve dblIkkatsuNyukin(IntRecCount)
                    ReDim Preserve dblIkkatsuZan(IntRecCount)
                    ReDim Preserve dblIkkatsuUri(IntRecCount)
                    ReDim Preserve dblIkkatsuSeikyu(IntRecCount)
                    '一括ここまで
                    ReDim Preserve IntBlcNo(IntRecCount)

                    ' Each line entry of this code gets the same BILL_CD in strTmpKey, and that is
                    ' how detail lines are matched to this header later.
                    strBillCode(IntRecCount) = objDr("BILL_CD").ToString
                    strBillingCd(IntRecCount) = objDr("BILL_CD").ToString
                    strYobiMemo1(IntRecCount) = strTaxKbn

                    strWorkTopRight = ""

                    ' The date mode, billing code, target year and month and type mode go to
                    ' P_TopRightMake. Its return becomes TopRight1, and strWorkTopRight and
                    ' strTopRight2(IntRecCount) are read back after the call.
                    strTopRight1(IntRecCount) = P_TopRightMake(InIntDateMode, strBillingCd(IntRecCount), InStrTargetYYYY, InStrTargetMM, "", InIntTypeMode, "", strWorkTopRight, strTopRight2(IntRecCount))

                    strYobiMemo0(IntRecCount) = strWorkTopRight

                    ' The header fields of a billing code come from its first row read, which is
                    ' its earliest sale date and lowest order number. Later orders for the same
                    ' code do not change them.
                    If IsNumeric(Trim(objDr("CustomerCd").ToString & Space(1))) = True Then
                        IntCustomerCd(IntRecCount) = CInt(Trim(objDr("CustomerCd").ToString & Space(1)))
                    Else
                        ' A blank or non-numeric CustomerCd gives 0; for example, an empty column
                        ' is stored as 0.
                        IntCustomerCd(IntRecCount) = 0
                    End If

                    ' For BillKubun 3 the name and address come from P_GetTransCustomer for the
                    ' billing code, taken by tab position. They are used only when more than 11
                    ' fields come back; otherwise the blanks set here stay and the city code is
                    ' "0".
                    If objDr("BillKubun").ToString <> "3" Then
                        ' Each field gets one space appended and is then trimmed, so surrounding
                        ' blanks are removed and an empty value stays empty.
                        strCutomerName(IntRecCount) = Trim(objDr("CutomerName").ToString & Space(1))
                        strEigPoint(IntRecCount) = Trim(objDr("CustomerGroupName").ToString & Space(1))
                        strDepartname(IntRecCount) = Trim(objDr("CustomerStaffName").ToString & Space(1))
                        strKbnCustomer = Trim(objDr("KbnCustomer").ToString & Space(1))
                        strCustomerKana(IntRecCount) = Trim(objDr("CustomerKana").ToString & Space(1))

                        strCutomerCityCd(IntRecCount) = Trim(objDr("CutomerCityCd").ToString & Space(1))
                        strCutomerPostNo(IntRecCount) = Trim(objDr("CutomerPostNo").ToString & Space(1))
                        strCutomerPrefName_D = Trim(objDr("CutomerPrefName").ToString & Space(1))
                        strCutomerCityName_D = Trim(objDr("CutomerCityName").ToString & Space(1))
                        strCutomerChoikiName_D = Trim(objDr("CutomerChoikiName").ToString & Space(1))
                        strCutomerBanchi_D = Trim(objDr("CutomerBanchi").ToString & Space(1))

                        strCutomerBuillName_D = Trim(objDr("CutomerBuillName").ToString & Space(1))
                        strCutomerRoomNo_D = Trim(objDr("CutomerRoomNo").ToString & Space(1))
                    Else
                        strCutomerName(IntRecCount) = ""
                        strEigPoint(IntRecCount) = ""
                        strDepartname(IntRecCount) = ""
                        strKbnCustomer = ""
                        strCustomerKana(IntRecCount) = ""
                        strCutomerCityCd(IntRecCount) = "0"
                        strCutomerPostNo(IntRecCount) = ""
                        strCutomerPrefName_D = ""
                        strCutomerCityName_D = ""
                        strCutomerChoikiName_D = ""
                        strCutomerBanchi_D = ""
                        strCutomerBuillName_D = ""
                        strCutomerRoomNo_D = ""

                        strStrWork = P_GetTransCustomer(strBillingCd(IntRecCount), 2)

                        ' An empty return leaves every name and address field blank and the city
                        ' code "0".
                        If strStrWork <> "" Then
                            varTmpSplit = strStrWork.Split(vbTab)
                            If UBound(varTmpSplit) > 10 Then
                                strCutomerName(IntRecCount) = varTmpSplit(0) & ""                       '顧客者名役職含む
                                strEigPoint(IntRecCount) = varTmpSplit(2) & ""                          '社名
                                strDepartname(IntRecCount) = varTmpSplit(3) & ""
                                strKbnCustomer = varTmpSplit(18) & ""
                                strCustomerKana(IntRecCount) = varTmpSplit(1) & ""                      '顧客者名カナ
                                strCutomerCityCd(IntRecCount) = varTmpSplit(5) & ""                     '市コード
                                strCutomerPostNo(IntRecCount) = varTmpSplit(6) & ""                     '郵便番号
                                strCutomerPrefName_D = varTmpSplit(16) & ""                             '--都道府県
                                strCutomerCityName_D = varTmpSplit(17) & ""                             '--市
                                strCutomerChoikiName_D = varTmpSplit(7) & ""                            '--町域
                                strCutomerBanchi_D = varTmpSplit(8) & ""                                '--番地
                                strCutomerBuillName_D = varTmpSplit(9) & ""                             'ビル名
                                strCutomerRoomNo_D = varTmpSplit(10) & ""                               'ルームナンバー
                            End If
                        End If

                    End If

                    ' The city code is written unquoted at 1240, so anything non-numeric is
                    ' replaced with "0".
                    If IsNumeric(strCutomerCityCd(IntRecCount)) = False Then
                        strCutomerCityCd(IntRecCount) = "0"
                    End If

                    '宛名出力準備
                    If Trim(strEigPoint(IntRecCount) & Space(1)) = "" Then
                        ' With no company line and no department line, the name alone heads the
                        ' address and gets " 御中" or " 様". Otherwise the name is only trimmed.
                        If Trim(strDepartname(IntRecCount) & Space(1)) = "" Then
                            If strKbnCustomer <> "1" Then
                                strCutomerName(IntRecCount) = Trim(strCutomerName(IntRecCount) & Space(1)) & " 御中"
                            Else
                                strCutomerName(IntRecCount) = Trim(strCutomerName(IntRecCount) & Space(1)) & " 様"
                            End If
                        Else
                            strCutomerName(IntRecCount) = Trim(strCutomerName(IntRecCount) & Space(1))
                        End If
                    Else
                        strCutomerName(IntRecCount) = Trim(strCutomerName(IntRecCount) & Space(1))
                    End If

                    ' A company line gets " 御中" when there is no department. With a department the
                    ' company line stays plain and the department line gets " 様" below. Without a
                    ' company the line is emptied.
                    If Trim(strEigPoint(IntRecCount) & Space(1)) <> "" Then
                        If Trim(strDepartname(IntRecCount) & Space(1)) = "" Then
                            strEigPoint(IntRecCount) = Trim(strEigPoint(IntRecCount) & Space(1)) & " 御中"
                        Else
                            strEigPoint(IntRecCount) = Trim(strEigPoint(IntRecCount) & Space(1))
                        End If
                    Else
                        strEigPoint(IntRecCount) = ""
                    End If

                    If Trim(strDepartname(IntRecCount) & Space(1)) <> "" Then
                        strDepartname(IntRecCount) = Trim(strDepartname(IntRecCount) & Space(1)) & " 様"
                    End If

                    ' P_GetPostNoFormat formats the stored post number before 〒 is put in front.
                    strCutomerPostNo(IntRecCount) = "〒" & P_GetPostNoFormat(strCutomerPostNo(IntRecCount))

                    strStrWork = Trim(strCutomerPrefName_D & Space(1)) & Trim(strCutomerCityName_D & Space(1)) & Trim(strCutomerChoikiName_D & Space(1)) & Trim(strCutomerBanchi_D & Space(1))

                    If strStrWork.Length <= 24 Then
                        strCutomerAddress1(IntRecCount) = strStrWork
                        strCutomerAddress2(IntRecCount) = Trim(strCutomerBuillName_D & Space(1)) & Trim(strCutomerRoomNo_D & Space(1))
                        strCutomerAddress3(IntRecCount) = ""
                    Else
                        strStrWork = Trim(strCutomerPrefName_D & Space(1)) & Trim(strCutomerCityName_D & Space(1)) & Trim(strCutomerChoikiName_D & Space(1))
                        If strStrWork.Length <= 24 Then
                            strCutomerAddress1(IntRecCount) = strStrWork
                            strCutomerAddress2(IntRecCount) = P_GetStringRight(StrConv(Space(24), VbStrConv.Wide) & Trim(strCutomerBanchi_D & Space(1)), 23)
                            strCutomerAddress3(IntRecCount) = Trim(strCutomerBuillName_D & Space(1)) & Trim(strCutomerRoomNo_D & Space(1))
                        Else
                            ' Otherwise prefecture and city, then town and block, then building
                            ' and room each take one line.
                            strCutomerAddress1(IntRecCount) = Trim(strCutomerPrefName_D & Space(1)) & Trim(strCutomerCityName_D & Space(1))
                            strCutomerAddress2(IntRecCount) = Trim(strCutomerChoikiName_D & Space(1)) & Trim(strCutomerBanchi_D & Space(1))
                            strCutomerAddress3(IntRecCount) = Trim(strCutomerBuillName_D & Space(1)) & Trim(strCutomerRoomNo_D & Space(1))
                        End If
                    End If

                    ' Notes come from the code's first order as read, without trimming.
                    strNotes(IntRecCount) = objDr("Notes").ToString

                    strCustomerStaff(IntRecCount) = ""
                    IntStaffCd(IntRecCount) = 0

                    ' The sales kind name comes from P_TransComboConst_HanbaiKbn for the first
                    ' order's HanbaiKbn.
                    strHanbaiKbnNm(IntRecCount) = P_TransComboConst_HanbaiKbn(objDr("HanbaiKbn").ToString) & ""

                    ' The previous request amount is looked up once per billing code by
                    ' P_GetTransDtUrikakeDataKonKaiSeikyuKin. Its result goes through CDbl, so it
                    ' must be numeric text.
                    dblIkkatsuZenZan(IntRecCount) = CDbl(P_GetTransDtUrikakeDataKonKaiSeikyuKin(strBillingCd(IntRecCount)))

                    ' The arrays start at size 0 so returned entries begin at index 1. Each entry
                    ' is appended as billing code, TAB, number, TAB, day to the add or delete
                    ' list. Both lists build up across all billing codes in this run.
                    ReDim arrDenpyouNum(0)
                    ReDim arrDenpyouDy(0)
                    ReDim arrDenpyouNum2(0)
                    ReDim arrDenpyouDy2(0)
                    ' The payment sum is taken for the billing code, the target year and month and
                    ' InStrNyukinYYYYMMDD. The four arrays passed in are read back after the call.
                    dblIkkatsuNyukin(IntRecCount) = P_GetTransDtUrikakeNyukinSumOutIndex(strBillingCd(IntRecCount), InStrTargetYYYY, InStrTargetMM, _
                                            InStrNyukinYYYYMMDD, arrDenpyouNum, arrDenpyouDy, arrDenpyouNum2, arrDenpyouDy2)
                    ' UBound above 0 means the call added entries beyond the unused slot 0.
                    If UBound(arrDenpyouNum) > 0 Then
                        For IntC = 1 To UBound(arrDenpyouNum)
                            IntKeyAdrsJoho = IntKeyAdrsJoho + 1
                            ReDim Preserve OutStrNyukinAddTableIndex(IntKeyAdrsJoho)
                            ' Example: billing code 1001, number 55 and day 10 give the entry
                            ' "1001", TAB, "55", TAB, "10".
                            OutStrNyukinAddTableIndex(IntKeyAdrsJoho) = strBillingCd(IntRecCount) & vbTab & arrDenpyouNum(IntC) & vbTab & arrDenpyouDy(IntC)
                        Next
                    End If

                    ' The delete list uses the same three-part layout, built from the second pair
                    ' of arrays.
                    If UBound(arrDenpyouNum2) > 0 Then
                        For IntC = 1 To UBound(arrDenpyouNum2)
                            IntKeyAdrsJohoDel = IntKeyAdrsJohoDel + 1
                            ReDim Preserve OutStrNyukinDelTableIndex(IntKeyAdrsJohoDel)
                            OutStrNyukinDelTableIndex(IntKeyAdrsJohoDel) = strBillingCd(IntRecCount) & vbTab & arrDenpyouNum2(IntC) & vbTab & arrDenpyouDy2(IntC)
                        Next
                    End If

                    ' The carried balance is the previous request minus payments received: 50,000
                    ' minus 30,000 received leaves 20,000.
                    dblIkkatsuZan(IntRecCount) = dblIkkatsuZenZan(IntRecCount) - dblIkkatsuNyukin(IntRecCount)
                    ' Sales, request and tax totals start at 0 and grow once per order at 1037.
                    dblIkkatsuUri(IntRecCount) = 0
                    dblIkkatsuSeikyu(IntRecCount) = 0
                    dblShohizei(IntRecCount) = 0

                    ' IntRecNoDest now points at the new code, so this first order's totals go to
                    ' it below.
                    IntRecNoDest = IntRecCount

                End If

                '明細選択
                IntMemberRecCount = IntMemberRecCount + 1

                ' Each order read adds one line entry. All per-line arrays grow together, so one
                ' index means the same entry in each of them.
                ReDim Preserve strTmpKey(IntMemberRecCount)
                ReDim Preserve IntTmpCount(IntMemberRecCount)
                ReDim Preserve IntTmpMeisaiCount(IntMemberRecCount)
                ReDim Preserve IntOrderNoMax(IntMemberRecCount)
                ReDim Preserve strGrp1(IntMemberRecCount)
                ReDim Preserve strGrp2(IntMemberRecCount)
                ReDim Preserve strGrp3(IntMemberRecCount)
                ReDim Preserve strGrp4(IntMemberRecCount)
                ReDim Preserve strHinmei(IntMemberRecCount)
                ReDim Preserve strPrice(IntMemberRecCount)
                ReDim Preserve strSuryo(IntMemberRecCount)
                ReDim Preserve strUnit(IntMemberRecCount)
                ReDim Preserve strBuhinMoney(IntMemberRecCount)
                ReDim Preserve strGijutsuMoney(IntMemberRecCount)
                ReDim Preserve strShohiyoMoney(IntMemberRecCount)
                ReDim Preserve strTax(IntMemberRecCount)
                ReDim Preserve dblKazeiTotal(IntMemberRecCount)
                ReDim Preserve dblShoukei(IntMemberRecCount)
                ReDim Preserve dblHikazeTotal(IntMemberRecCount)
                ReDim Preserve dblKazeiSoukei(IntMemberRecCount)
                ReDim Preserve strKazei(IntMemberRecCount)
                ReDim Preserve dblTaxRitsu2(IntMemberRecCount)
                ReDim Preserve dblTax(IntMemberRecCount)
                ReDim Preserve dblNyukinMem(IntMemberRecCount)
                ReDim Preserve datDateSaled1(IntMemberRecCount)

                '請求
                strTmpKey(IntMemberRecCount) = objDr("BILL_CD").ToString
                ' Every order read gets one entry in OutStrOrderTableIndex. Continuation lines are
                ' not added. A non-numeric OrderNo throws here.
                IntOrderNoMax(IntMemberRecCount) = CInt(objDr("OrderNo").ToString)

                IntMemberRecCountMax = IntMemberRecCountMax + 1
                ReDim Preserve OutStrOrderTableIndex(IntMemberRecCountMax)
                OutStrOrderTableIndex(IntMemberRecCountMax) = objDr("OrderNo").ToString

                ' The sale date is kept as read. It also feeds the headline text through
                ' P_DateFormat2.
                datDateSaled1(IntMemberRecCount) = objDr("DateSaled").ToString

                IntTmpCount(IntMemberRecCount) = IntMemberRecCount
                ' Always 1, so BlcNoSub is written as 1 on every row.
                IntTmpMeisaiCount(IntMemberRecCount) = 1 '含む個数

                ' These amounts go through CDbl, so each column must hold a number. A Null gives
                ' empty text, which CDbl rejects.
                dblKazeiTotal(IntMemberRecCount) = CDbl(objDr("TotalKazeiTaishoGaku").ToString)
                dblHikazeTotal(IntMemberRecCount) = CDbl(objDr("TotalHikazeiTaishoGaku").ToString)
                dblShoukei(IntMemberRecCount) = 0
                ' The order's own rate is kept per entry and written to IkkatsuTaxRitsu.
                dblTaxRitsu2(IntMemberRecCount) = CDbl(objDr("TaxRitsuMain").ToString)

                ' dblTax becomes the order total on the basis the report uses; dblShoukei is 0
                ' here and drops out. With a tax-exclusive report and a tax-inclusive order with
                ' 11,000 taxable, 0 non-taxable and 1,000 tax, the result is 10,000. A
                ' tax-inclusive report adds the tax to a tax-exclusive order and leaves a
                ' tax-inclusive one as it is.
                If TaxKbn = 0 Then
                    If objDr("TaxKbn").ToString = "0" Then
                        dblTax(IntMemberRecCount) = dblKazeiTotal(IntMemberRecCount) + dblHikazeTotal(IntMemberRecCount) + dblShoukei(IntMemberRecCount)
                        dblTaxTtlMaeRitsu = dblTax(IntMemberRecCount)
                        dblKazeiSoukei(IntMemberRecCount) = CDbl(objDr("TotalTaxGaku").ToString)
                        dblTaxTtlMaeZei = dblKazeiSoukei(IntMemberRecCount)
                        strKazei(IntMemberRecCount) = "外税"
                    Else
                        dblTax(IntMemberRecCount) = dblKazeiTotal(IntMemberRecCount) + dblHikazeTotal(IntMemberRecCount) + _
                                                                    dblShoukei(IntMemberRecCount) - CDbl(objDr("TotalTaxGaku").ToString)
                        dblTaxTtlMaeRitsu = dblTax(IntMemberRecCount)
                        dblKazeiSoukei(IntMemberRecCount) = CDbl(objDr("TotalTaxGaku").ToString)
                        dblTaxTtlMaeZei = dblKazeiSoukei(IntMemberRecCount)
                        strKazei(IntMemberRecCount) = "内税"
                    End If
                Else
                    If objDr("TaxKbn").ToString = "0" Then
                        ' Example for a tax-inclusive report: a tax-exclusive order with 10,000
                        ' taxable, 0 non-taxable and 1,000 tax gives 11,000.
                        dblTax(IntMemberRecCount) = dblKazeiTotal(IntMemberRecCount) + dblHikazeTotal(IntMemberRecCount) + _
                                                                                dblShoukei(IntMemberRecCount) + CDbl(objDr("TotalTaxGaku").ToString)
                        dblTaxTtlMaeRitsu = dblTax(IntMemberRecCount)
                        dblKazeiSoukei(IntMemberRecCount) = CDbl(objDr("TotalTaxGaku").ToString)
                        dblTaxTtlMaeZei = dblKazeiSoukei(IntMemberRecCount)
                        strKazei(IntMemberRecCount) = "外税"
                    Else
                        ' A tax-inclusive order on a tax-inclusive report keeps taxable plus
                        ' non-taxable unchanged, and the tax is recorded only in dblKazeiSoukei.
                        dblTax(IntMemberRecCount) = dblKazeiTotal(IntMemberRecCount) + dblHikazeTotal(IntMemberRecCount) + _
                                                                                            dblShoukei(IntMemberRecCount)
                        dblTaxTtlMaeRitsu = dblTax(IntMemberRecCount)
                        dblKazeiSoukei(IntMemberRecCount) = CDbl(objDr("TotalTaxGaku").ToString)
                        dblTaxTtlMaeZei = dblKazeiSoukei(IntMemberRecCount)
                        strKazei(IntMemberRecCount) = "内税"
                    End If
                End If

                ' Types 1 and 3 show the order total as one set, "1 式". Other types leave these
                ' blank because each detail line carries its own price.
                If InIntMemberType = 1 Or InIntMemberType = 3 Then
                    ' The converted order total becomes the price of the single "1 式" line.
                    strPrice(IntMemberRecCount) = P_NumFormatVB(dblTax(IntMemberRecCount), "#,###")
                    strSuryo(IntMemberRecCount) = "1"
                    strUnit(IntMemberRecCount) = "式"
                Else
                    strPrice(IntMemberRecCount) = ""
                    strSuryo(IntMemberRecCount) = ""
                    strUnit(IntMemberRecCount) = ""
                End If
                ' The headline entry gets no tax mark; only detail items take one from
                ' strMeisaiTax.
                strTax(IntMemberRecCount) = ""

                ' Slot 0 is the order headline and any detail items follow from 1.
                IntLumpMeisaiCount = 0
                ' For each order the arrays shrink back to the single headline slot, which drops
                ' the previous order's items.
                ReDim strMeisaiLine(IntLumpMeisaiCount)
                ReDim strMeisaiPrice(IntLumpMeisaiCount)
                ReDim strMeisaiSuryo(IntLumpMeisaiCount)
                ReDim strMeisaiUnit(IntLumpMeisaiCount)
                ReDim strMeisaiSeikyu(IntLumpMeisaiCount)
                ReDim strMeisaiTax(IntLumpMeisaiCount)

                ' Types 1 and 3 give each order a single headline with date, order number, taxable
                ' total and tax, and the non-taxable part only when it is not 0. Shown amounts are
                ' converted to the report basis: a tax-inclusive order on a tax-exclusive report
                ' shows taxable minus tax, and the reverse shows taxable plus tax.
                If InIntMemberType = 1 Or InIntMemberType = 3 Then
                    '請求明細（納品日付を最初の行に表示）
                    strMeisaiLine(IntLumpMeisaiCount) = "[" & P_DateFormat2(datDateSaled1(IntMemberRecCount), 1) & "][No." & IntOrderNoMax(IntMemberRecCount) & "]"

                    ' Example: on a tax-exclusive report, an order with TaxKbn "0", 10,000
                    ' taxable, 1,000 tax and 0 non-taxable shows 10,000 as 課税計 and 1,000 as 消費税,
                    ' and no 非課税 part.
                    If TaxKbn = 0 Then
                        If objDr("TaxKbn").ToString = "0" Then
                            strMeisaiLine(IntLumpMeisaiCount) = strMeisaiLine(IntLumpMeisaiCount) & Space(1) & "[課税計:" & P_NumFormatVB(dblKazeiTotal(IntMemberRecCount).ToString, "#,##0") & "]"
                            strMeisaiLine(IntLumpMeisaiCount) = strMeisaiLine(IntLumpMeisaiCount) & Space(1) & "[消費税:" & P_NumFormatVB(dblKazeiSoukei(IntMemberRecCount).ToString, "#,##0") & "]"
                            If dblHikazeTotal(IntMemberRecCount) <> 0 Then
                                strMeisaiLine(IntLumpMeisaiCount) = strMeisaiLine(IntLumpMeisaiCount) & Space(1) & "[非課税:" & P_NumFormatVB(dblHikazeTotal(IntMemberRecCount).ToString, "#,##0") & "]"
                            End If
                        Else
                            ' A tax-inclusive order with 11,000 taxable and 1,000 tax shows 10,000
                            ' as 課税計 on a tax-exclusive report.
                            strMeisaiLine(IntLumpMeisaiCount) = strMeisaiLine(IntLumpMeisaiCount) & Space(1) & "[課税計:" & P_NumFormatVB((dblKazeiTotal(IntMemberRecCount) - dblKazeiSoukei(IntMemberRecCount)).ToString, "#,##0") & "]"
                            strMeisaiLine(IntLumpMeisaiCount) = strMeisaiLine(IntLumpMeisaiCount) & Space(1) & "[消費税:" & P_NumFormatVB(dblKazeiSoukei(IntMemberRecCount).ToString, "#,##0") & "]"
                            If dblHikazeTotal(IntMemberRecCount) <> 0 Then
                                strMeisaiLine(IntLumpMeisaiCount) = strMeisaiLine(IntLumpMeisaiCount) & Space(1) & "[非課税:" & P_NumFormatVB(dblHikazeTotal(IntMemberRecCount).ToString, "#,##0") & "]"
                            End If
                        End If
                    Else
                        If objDr("TaxKbn").ToString = "0" Then
                            ' On a tax-inclusive report, a tax-exclusive order with 10,000 taxable
                            ' and 1,000 tax shows 11,000 as 税込計.
                            strMeisaiLine(IntLumpMeisaiCount) = strMeisaiLine(IntLumpMeisaiCount) & Space(1) & "[税込計:" & P_NumFormatVB((dblKazeiTotal(IntMemberRecCount) + dblKazeiSoukei(IntMemberRecCount)).ToString, "#,##0") & "]"
                            strMeisaiLine(IntLumpMeisaiCount) = strMeisaiLine(IntLumpMeisaiCount) & Space(1) & "[内税額:" & P_NumFormatVB(dblKazeiSoukei(IntMemberRecCount).ToString, "#,##0") & "]"
                            If dblHikazeTotal(IntMemberRecCount) <> 0 Then
                                strMeisaiLine(IntLumpMeisaiCount) = strMeisaiLine(IntLumpMeisaiCount) & Space(1) & "[非課税:" & P_NumFormatVB(dblHikazeTotal(IntMemberRecCount).ToString, "#,##0") & "]"
                            End If
                        Else
                            strMeisaiLine(IntLumpMeisaiCount) = strMeisaiLine(IntLumpMeisaiCount) & Space(1) & "[税込計:" & P_NumFormatVB(dblKazeiTotal(IntMemberRecCount).ToString, "#,##0") & "]"
                            strMeisaiLine(IntLumpMeisaiCount) = strMeisaiLine(IntLumpMeisaiCount) & Space(1) & "[内税額:" & P_NumFormatVB(dblKazeiSoukei(IntMemberRecCount).ToString, "#,##0") & "]"
                            If dblHikazeTotal(IntMemberRecCount) <> 0 Then
                                strMeisaiLine(IntLumpMeisaiCount) = strMeisaiLine(IntLumpMeisaiCount) & Space(1) & "[非課税:" & P_NumFormatVB(dblHikazeTotal(IntMemberRecCount).ToString, "#,##0") & "]"
                            End If
                        End If
                    End If

                    ' Only type 1 adds a head text under the headline. The order's own head text
                    ' is used when present, otherwise P_GetTransDtOrderMemHeadString. The CRLF
                    ' becomes a separate piece at 871.
                    If InIntMemberType = 1 Then
                        ' The order's head text is trimmed before it is attached. A text made only
                        ' of blanks counts as absent.
                        If Trim(objDr("HeadString").ToString & Space(1)) <> "" Then
                            strMeisaiLine(IntLumpMeisaiCount) = strMeisaiLine(IntLumpMeisaiCount) & vbCrLf & Trim(objDr("HeadString").ToString & Space(1))
                        Else
                            ' When the order has no head text, P_GetTransDtOrderMemHeadString is
                            ' called with the order number instead.
                            strMeisaiLine(IntLumpMeisaiCount) = strMeisaiLine(IntLumpMeisaiCount) & vbCrLf & P_GetTransDtOrderMemHeadString(IntOrderNoMax(IntMemberRecCount))
                        End If
                    End If
                Else

                    ' For other member types, P_GetFullMemberForIkkatsu receives the order number
                    ' as text, the report TaxKbn, the order's TaxKbn, rate and rounding, and the
                    ' converted total. The six detail arrays are passed in and walked afterwards
                    ' from index 1, so their upper bound after the call sets how many items are
                    ' printed.
                    IntD = P_GetFullMemberForIkkatsu(IntOrderNoMax(IntMemberRecCount).ToString, TaxKbn, CInt(objDr("TaxKbn").ToString), CDbl(objDr("TaxRitsuMain").ToString), CInt(objDr("TaxHasuShori").ToString), dblTax(IntMemberRecCount), strMeisaiLine, strMeisaiPrice, strMeisaiSuryo, strMeisaiUnit, strMeisaiSeikyu, strMeisaiTax)

                    '請求明細（納品日付を最初の行に表示）
                    strMeisaiLine(0) = "[" & P_DateFormat2(datDateSaled1(IntMemberRecCount), 1) & "]" & Space(3) & "[No." & IntOrderNoMax(IntMemberRecCount) & "]" & Space(3) & "[合計：" & P_NumFormatVB(dblTax(IntMemberRecCount).ToString, "#,##0") & "円]" & Space(3) & "※　以下明細　※"
                    ' The headline row is zeroed because in this mode each detail row carries its
                    ' own amount, set at 1029.
                    dblTax(IntMemberRecCount) = 0
                End If

                ' The headline and each item are handled alike: each is split into pieces,
                ' wrapped, and stored as line entries of this order.
                For IntLumpMeisaiCount = 0 To UBound(strMeisaiLine)
                    ' Pieces are split on CR, and leftover CR or LF characters are removed. A CRLF
                    ' therefore starts a new line, while a bare LF is only dropped and does not
                    ' break the line.
                    varTmpSplit1 = (strMeisaiLine(IntLumpMeisaiCount) & "").Split(vbCr)

                    ' Example: "A", CR, LF, "B" splits into "A" and LF "B", and the cleanup leaves
                    ' "A" and "B". "A", LF, "B" stays one piece and becomes "AB".
                    For IntP = 0 To UBound(varTmpSplit1)
                        varTmpSplit1(IntP) = varTmpSplit1(IntP).Replace(vbCr, "")
                        varTmpSplit1(IntP) = varTmpSplit1(IntP).Replace(vbLf, "")
                    Next

                    For IntP = 0 To UBound(varTmpSplit1)

                        ' Each text piece is wrapped to dblCharCount as measured by
                        ' P_GetNeedPrintWidthTextVer. Only the first line of piece 0 is measured
                        ' and stored without the two-space indent; every other line, wrapped or
                        ' after a line break, is indented. That holds both in the headline and in
                        ' each item.
                        IntStartPoint = 0

                        ' IntLenLineData starts at the piece's full length, so each line first
                        ' tries the whole remaining text.
                        IntLenLineData = varTmpSplit1(IntP).Length
                        IntLenMoto = IntLenLineData
                        IntLenGet = 0
                        IntQ = 0
                        IntLineNo = 0

                        ' varTmpSplit is reset to one slot for this piece's lines and grows by one
                        ' for each wrapped line.
                        ReDim varTmpSplit(IntLineNo)

                        ' The first piece of an order uses the entry created at 722, and every
                        ' further piece gets its own line entry. These entries carry no amounts,
                        ' and their date is ChrW(27) instead of a sale date.
                        If IntP > 0 Or IntLumpMeisaiCount > 0 Then
                            IntMemberRecCount = IntMemberRecCount + 1

                            ReDim Preserve strTmpKey(IntMemberRecCount)
                            ReDim Preserve IntTmpCount(IntMemberRecCount)
                            ReDim Preserve IntTmpMeisaiCount(IntMemberRecCount)
                            ReDim Preserve IntOrderNoMax(IntMemberRecCount)
                            ReDim Preserve strGrp1(IntMemberRecCount)
                            ReDim Preserve strGrp2(IntMemberRecCount)
                            ReDim Preserve strGrp3(IntMemberRecCount)
                            ReDim Preserve strGrp4(IntMemberRecCount)
                            ReDim Preserve strHinmei(IntMemberRecCount)
                            ReDim Preserve strPrice(IntMemberRecCount)
                            ReDim Preserve strSuryo(IntMemberRecCount)
                            ReDim Preserve strUnit(IntMemberRecCount)
                            ReDim Preserve strBuhinMoney(IntMemberRecCount)
                            ReDim Preserve strGijutsuMoney(IntMemberRecCount)
                            ReDim Preserve strShohiyoMoney(IntMemberRecCount)
                            ReDim Preserve strTax(IntMemberRecCount)
                            ReDim Preserve dblKazeiTotal(IntMemberRecCount)
                            ReDim Preserve dblShoukei(IntMemberRecCount)
                            ReDim Preserve dblHikazeTotal(IntMemberRecCount)
                            ReDim Preserve dblKazeiSoukei(IntMemberRecCount)
                            ReDim Preserve strKazei(IntMemberRecCount)
                            ReDim Preserve dblTaxRitsu2(IntMemberRecCount)
                            ReDim Preserve dblTax(IntMemberRecCount)
                            ReDim Preserve dblNyukinMem(IntMemberRecCount)
                            ReDim Preserve datDateSaled1(IntMemberRecCount)

                            strTmpKey(IntMemberRecCount) = objDr("BILL_CD").ToString
                            IntOrderNoMax(IntMemberRecCount) = CInt(objDr("OrderNo").ToString)
                            datDateSaled1(IntMemberRecCount) = ChrW(27)

                            IntTmpCount(IntMemberRecCount) = IntMemberRecCount
                            IntTmpMeisaiCount(IntMemberRecCount) = 1

                            ' A new piece entry starts with no quantity, price or amounts. Its
                            ' unit and tax mark are the empty values of the new slot.
                            strSuryo(IntMemberRecCount) = ""
                            strPrice(IntMemberRecCount) = ""
                            dblKazeiTotal(IntMemberRecCount) = 0
                            dblShoukei(IntMemberRecCount) = 0
                            dblHikazeTotal(IntMemberRecCount) = 0
                            dblKazeiSoukei(IntMemberRecCount) = 0
                            dblTaxRitsu2(IntMemberRecCount) = 0
                            dblTax(IntMemberRecCount) = 0
                        End If

                        ' Both flags are reset for each piece.
                        blnLoopExit = False
                        blnDataExist = False
                        Do Until blnLoopExit = True

                            ' Width is measured with ObjCnStrFontNameCP8Seibi at size "9".
                            ' Indented lines are measured with their two leading spaces, so the
                            ' indent counts toward the limit.
                            If IntP = 0 And IntLineNo = 0 Then
                                '一行目
                                dblNeedCountWork = P_GetNeedPrintWidthTextVer(ObjCnStrFontNameCP8Seibi, "9", varTmpSplit1(IntP).Substring(IntStartPoint, IntLenLineData))
                            Else
                                dblNeedCountWork = P_GetNeedPrintWidthTextVer(ObjCnStrFontNameCP8Seibi, "9", Space(2) & varTmpSplit1(IntP).Substring(IntStartPoint, IntLenLineData))
                            End If

                            ' When the remaining text does not fit, a candidate longer than 60
                            ' characters is cut to 60 first, and then one character is dropped per
                            ' try. A 150-character line is tried at 150, then 60, 59, 58 and so on
                            ' until it fits, and the rest goes on the next line.
                            If dblCharCount >= dblNeedCountWork Then

                                '表示可能
                                varTmpSplit(IntLineNo) = varTmpSplit1(IntP).Substring(IntStartPoint, IntLenLineData)

                                ' The text is stored with or without the indent, matching what was
                                ' measured.
                                If IntP = 0 And IntLineNo = 0 Then
                                    varTmpSplit(IntLineNo) = varTmpSplit1(IntP).Substring(IntStartPoint, IntLenLineData)
                                Else
                                    varTmpSplit(IntLineNo) = Space(2) & varTmpSplit1(IntP).Substring(IntStartPoint, IntLenLineData)
                                End If

                                ' IntLenGet counts the characters taken so far. The loop ends once
                                ' it reaches the piece's length, so an empty piece still produces
                                ' one blank line.
                                IntLenGet = IntLenGet + IntLenLineData

                                ' Example: if the first 55 characters of a 150-character piece
                                ' fit, IntLenGet becomes 55, and the next line starts at 55 and
                                ' first tries the remaining 95.
                                If IntLenGet >= IntLenMoto Then
                                    blnDataExist = True
                                    blnLoopExit = True
                                Else
                                    IntStartPoint = IntLenGet
                                    IntLenLineData = IntLenMoto - IntLenGet
                                    IntLineNo = IntLineNo + 1
                                    ReDim Preserve varTmpSplit(IntLineNo)
                                End If
                            ElseIf IntLenLineData > 60 Then
                                IntLenLineData = 60
                            Else
                                ' When 60 or fewer characters are tried, one character is dropped
                                ' per attempt.
                                IntLenLineData = IntLenLineData - 1
                            End If
                        Loop

                        For IntC = 0 To UBound(varTmpSplit)
                            If IntC > 0 Then
                                IntMemberRecCount = IntMemberRecCount + 1

                                ReDim Preserve strTmpKey(IntMemberRecCount)
                                ReDim Preserve IntTmpCount(IntMemberRecCount)
                                ReDim Preserve IntTmpMeisaiCount(IntMemberRecCount)
                                ReDim Preserve IntOrderNoMax(IntMemberRecCount)
                                ReDim Preserve strGrp1(IntMemberRecCount)
                                ReDim Preserve strGrp2(IntMemberRecCount)
                                ReDim Preserve strGrp3(IntMemberRecCount)
                                ReDim Preserve strGrp4(IntMemberRecCount)
                                ReDim Preserve strHinmei(IntMemberRecCount)
                                ReDim Preserve strPrice(IntMemberRecCount)
                                ReDim Preserve strSuryo(IntMemberRecCount)
                                ReDim Preserve strUnit(IntMemberRecCount)
                                ReDim Preserve strBuhinMoney(IntMemberRecCount)
                                ReDim Preserve strGijutsuMoney(IntMemberRecCount)
                                ReDim Preserve strShohiyoMoney(IntMemberRecCount)
                                ReDim Preserve strTax(IntMemberRecCount)
                                ReDim Preserve dblKazeiTotal(IntMemberRecCount)
                                ReDim Preserve dblShoukei(IntMemberRecCount)
                                ReDim Preserve dblHikazeTotal(IntMemberRecCount)
                                ReDim Preserve dblKazeiSoukei(IntMemberRecCount)
                                ReDim Preserve strKazei(IntMemberRecCount)
                                ReDim Preserve dblTaxRitsu2(IntMemberRecCount)
                                ReDim Preserve dblTax(IntMemberRecCount)
                                ReDim Preserve dblNyukinMem(IntMemberRecCount)
                                ReDim Preserve datDateSaled1(IntMemberRecCount)

                                strTmpKey(IntMemberRecCount) = objDr("BILL_CD").ToString
                                IntOrderNoMax(IntMemberRecCount) = CInt(objDr("OrderNo").ToString)
                                datDateSaled1(IntMemberRecCount) = ChrW(27)

                                IntTmpCount(IntMemberRecCount) = IntMemberRecCount
                                IntTmpMeisaiCount(IntMemberRecCount) = 1 '含む個数

                                strSuryo(IntMemberRecCount) = ""
                                strPrice(IntMemberRecCount) = ""
                                strUnit(IntMemberRecCount) = ""
                                dblKazeiTotal(IntMemberRecCount) = 0
                                dblShoukei(IntMemberRecCount) = 0
                                dblHikazeTotal(IntMemberRecCount) = 0
                                dblKazeiSoukei(IntMemberRecCount) = 0
                                dblTaxRitsu2(IntMemberRecCount) = 0
                                dblTax(IntMemberRecCount) = 0
                            End If

                            ' For a detail item, only the first wrapped line of its first piece
                            ' gets price, quantity, unit, tax mark, amount and the real sale date.
                            ' Any later line of the same item is text only.
                            If IntLumpMeisaiCount <> 0 AndAlso IntC = 0 AndAlso IntP = 0 Then
                                ' The price is formatted by P_NumFormatVB with "#,###". The amount
                                ' goes through CDbl, so strMeisaiSeikyu must hold numeric text.
                                strPrice(IntMemberRecCount) = P_NumFormatVB(strMeisaiPrice(IntLumpMeisaiCount), "#,###")
                                strSuryo(IntMemberRecCount) = strMeisaiSuryo(IntLumpMeisaiCount) & ""
                                strUnit(IntMemberRecCount) = strMeisaiUnit(IntLumpMeisaiCount)
                                strTax(IntMemberRecCount) = strMeisaiTax(IntLumpMeisaiCount)
                                dblTax(IntMemberRecCount) = CDbl(strMeisaiSeikyu(IntLumpMeisaiCount))
                                datDateSaled1(IntMemberRecCount) = objDr("DateSaled").ToString
                            End If

                            ' Every entry, whether a headline, item or continuation, receives its
                            ' wrapped text here.
                            strHinmei(IntMemberRecCount) = varTmpSplit(IntC)

                        Next

                        ' Only the first piece of the order headline meets this test, so each
                        ' order's total and tax are added once. The request total is recomputed
                        ' from the running sums each time. With TaxKbn 0, a carried balance of
                        ' 20,000 and two orders of 10,000 with 1,000 tax each give 20,000 + 2,000
                        ' + 20,000 = 42,000. Otherwise tax is already inside the sales total and
                        ' is not added again.
                        If IntLumpMeisaiCount = 0 And IntP = 0 Then
                            ' dblTaxTtlMaeRitsu still holds the order total set in the tax block,
                            ' so the reset of dblTax after the detailed headline does not reduce
                            ' it.
                            dblIkkatsuUri(IntRecNoDest) = dblIkkatsuUri(IntRecNoDest) + dblTaxTtlMaeRitsu
                            dblShohizei(IntRecNoDest) = dblShohizei(IntRecNoDest) + dblTaxTtlMaeZei
                            If TaxKbn = 0 Then
                                dblIkkatsuSeikyu(IntRecNoDest) = dblIkkatsuUri(IntRecNoDest) + dblShohizei(IntRecNoDest) + dblIkkatsuZan(IntRecNoDest)
                            Else
                                dblIkkatsuSeikyu(IntRecNoDest) = dblIkkatsuUri(IntRecNoDest) + dblIkkatsuZan(IntRecNoDest)
                            End If
                        End If
                    Next
                Next

            End If

        Loop
        Finally
        ' The reader is closed before anything is written to the temp database.
        objDr.Close()
        objCmd.Dispose()
        End Try

        '作表処理実行
        If IntRecCount <> 0 Then

            ' Lines are counted per billing code, and IntBlcNo gets P_GetNumRoundUp of that count
            ' and IntMaxLine. This is written as MaxPages on every detail row. At a change of code
            ' the count taken includes the line that starts the new code.
            IntBlcNoCount = 0
            ' IntRecCount restarts at 1 and now walks billing codes in the same order as
            ' strBillCode. The ORDER BY keeps each code's lines together, and codes are appended
            ' in the order they are first seen.
            IntRecCount = 1
            IntBaseFirst = 0

            ' Example: with keys A, A, A, B, B, A's count is stored at the fourth line as 4 and
            ' B's at the last line as 2.
            For IntC = 1 To UBound(strTmpKey)

                IntBlcNoCount = IntBlcNoCount + 1

                If IntBlcNoCount = 1 Then
                    ' Billing codes go through CInt here and at 1074, and they are compared with
                    ' the string keys by value. Every billing code must therefore be numeric text.
                    IntBaseFirst = CInt(strTmpKey(IntC))
                End If

                ' The second test makes sure the last group's count is stored at the final entry.
                If IntBaseFirst <> strTmpKey(IntC) Or IntC >= UBound(strTmpKey) Then

                    IntBlcNo(IntRecCount) = P_GetNumRoundUp(IntBlcNoCount.ToString, CStr(IntMaxLine))

                    IntBaseFirst = CInt(strTmpKey(IntC))
                    ' The count restarts at 1 because the line that triggered the change already
                    ' belongs to the new code.
                    IntBlcNoCount = 1
                    IntRecCount = IntRecCount + 1
                End If

            Next

            '最後の行で改ページした場合の調整
            If IntRecCount = UBound(IntBlcNo) Then
                ' When the final entry is the only line of a new code, the change test and the
                ' last-line test fire together, so that code's slot is left at 0. This sets it to
                ' 1. With keys A, A, B, IntRecCount ends at 2, which equals UBound(IntBlcNo).
                IntBlcNo(IntRecCount) = IntBlcNo(IntRecCount) + 1
            End If

            ' The temp database is opened here only when it is not already open, and
            ' blnCallExitSubFlg makes sure only that case is closed at 1435. If opening fails, the
            ' function closes ComFrmGetStringWIdth and leaves with 0.
            If PubBlnOpenModeTemp1 = False Then
                ' The flag records that this function opened the temp database, so that only this
                ' function closes it.
                blnCallExitSubFlg = True

                If P_JetMdbOpenTempMdb1() = False Then
                    S_MsgBox("データベースオープンエラー TEMP1" & vbCrLf & PubStrTmpFullName1, "S", 1)
                    ' The form ComFrmGetStringWIdth is closed before the function returns 0.
                    My.Forms.ComFrmGetStringWIdth.Close()
                    Exit Function
                End If
            End If

            ' This column list must match the order of values built into strKName from 1218 to
            ' 1315, one value per column.
            strSeikyuOutData = "INSERT INTO TmpRptHANA4WPMain"

            strSeikyuOutData = strSeikyuOutData & " ("
            strSeikyuOutData = strSeikyuOutData & "OrderNo, "
            strSeikyuOutData = strSeikyuOutData & "TopRight1, "
            strSeikyuOutData = strSeikyuOutData & "TopRight2, "
            ' The vehicle columns, from CarNameCarKindNm to DateToroku, receive empty text in
            ' every header row.
            strSeikyuOutData = strSeikyuOutData & "CarNameCarKindNm, "
            strSeikyuOutData = strSeikyuOutData & "GradeType, "
            strSeikyuOutData = strSeikyuOutData & "Katashiki, "
            strSeikyuOutData = strSeikyuOutData & "TorokuNo, "
            strSeikyuOutData = strSeikyuOutData & "ShadaiBango, "
            strSeikyuOutData = strSeikyuOutData & "SokoKyori, "
            strSeikyuOutData = strSeikyuOutData & "KatashikiRuibetsuNo, "
            strSeikyuOutData = strSeikyuOutData & "ShonenTorokuGEEMM, "
            strSeikyuOutData = strSeikyuOutData & "DateShaken, "
            strSeikyuOutData = strSeikyuOutData & "GendokiKatashiki, "
            strSeikyuOutData = strSeikyuOutData & "DateToroku, "

            strSeikyuOutData = strSeikyuOutData & "CustomerCd, "  '顧客コード
            strSeikyuOutData = strSeikyuOutData & "CutomerName, "  '顧客者名前
            strSeikyuOutData = strSeikyuOutData & "CustomerKana, "  '顧客名カナ
            ' CustomerGroupName receives the company line with its honorific, and
            ' CustomerStaffName the department line.
            strSeikyuOutData = strSeikyuOutData & "CustomerGroupName, "
            strSeikyuOutData = strSeikyuOutData & "CustomerStaffName, "
            strSeikyuOutData = strSeikyuOutData & "CutomerCityCd, " '市コード
            strSeikyuOutData = strSeikyuOutData & "CutomerPostNo, " '郵便番号
            strSeikyuOutData = strSeikyuOutData & "CutomerAddress1, " '顧客住所１
            strSeikyuOutData = strSeikyuOutData & "CutomerAddress2, " '顧客住所２
            strSeikyuOutData = strSeikyuOutData & "CutomerAddress3, " '顧客住所３
            strSeikyuOutData = strSeikyuOutData & "CutomerTelNoView, " '顧客電話番号
            ' CodeView receives empty text and CustomerCarId receives 0.
            strSeikyuOutData = strSeikyuOutData & "CodeView, "
            strSeikyuOutData = strSeikyuOutData & "CustomerCarId, " '顧客車両区分
            strSeikyuOutData = strSeikyuOutData & "Notes, " '備考
            strSeikyuOutData = strSeikyuOutData & "StaffName, " 'スタッフ名
            strSeikyuOutData = strSeikyuOutData & "StaffCd, " 'スタッフコード

            strSeikyuOutData = strSeikyuOutData & "BuhinMoneyTotal, "
            strSeikyuOutData = strSeikyuOutData & "GijutsuMoneyTotal, "
            strSeikyuOutData = strSeikyuOutData & "ShohiyoMoneyTotal, "
            strSeikyuOutData = strSeikyuOutData & "TaxInfo, "
            strSeikyuOutData = strSeikyuOutData & "KazeiTotal, "
            strSeikyuOutData = strSeikyuOutData & "HikazeiTotal, "
            strSeikyuOutData = strSeikyuOutData & "ShohizeiMoney, "
            strSeikyuOutData = strSeikyuOutData & "TotalMoney, "
            ' Furikomi1 receives the title, and Furikomi2 to Furikomi5 the four transfer lines.
            strSeikyuOutData = strSeikyuOutData & "Furikomi1, "
            strSeikyuOutData = strSeikyuOutData & "Furikomi2, "
            strSeikyuOutData = strSeikyuOutData & "Furikomi3, "
            strSeikyuOutData = strSeikyuOutData & "Furikomi4, "
            strSeikyuOutData = strSeikyuOutData & "Furikomi5, "
            strSeikyuOutData = strSeikyuOutData & "JishaNm1, "
            strSeikyuOutData = strSeikyuOutData & "JishaNm2, "
            strSeikyuOutData = strSeikyuOutData & "JishaPostNo, "
            strSeikyuOutData = strSeikyuOutData & "JishaAdress1, "
            strSeikyuOutData = strSeikyuOutData & "JishaAdress2, "
            strSeikyuOutData = strSeikyuOutData & "JishaAdress3, "
            strSeikyuOutData = strSeikyuOutData & "JishaTelFax, "
            ' UserNmTopInfo takes the staff name from the company data.
            strSeikyuOutData = strSeikyuOutData & "UserNmTopInfo, "
            strSeikyuOutData = strSeikyuOutData & "HanbaiKbnNm, "

            strSeikyuOutData = strSeikyuOutData & "BillingCd, "

            strSeikyuOutData = strSeikyuOutData & "YobiMemo0, "
            strSeikyuOutData = strSeikyuOutData & "YobiMemo1, "
            strSeikyuOutData = strSeikyuOutData & "YobiMemo2, "
            strSeikyuOutData = strSeikyuOutData & "YobiMemo3, "
            strSeikyuOutData = strSeikyuOutData & "YobiMemo4, "
            strSeikyuOutData = strSeikyuOutData & "YobiMemo5, "
            strSeikyuOutData = strSeikyuOutData & "YobiMemo6, "
            strSeikyuOutData = strSeikyuOutData & "YobiMemo7, "
            strSeikyuOutData = strSeikyuOutData & "YobiMemo8, "
            strSeikyuOutData = strSeikyuOutData & "YobiMemo9, "

            ' The Ikkatsu columns hold previous request, payments, carried balance, sales and
            ' request total, in that order.
            strSeikyuOutData = strSeikyuOutData & "IkkatsuZenkai, "
            strSeikyuOutData = strSeikyuOutData & "IkkatsuNyukin, "
            strSeikyuOutData = strSeikyuOutData & "IkkatsuZan, "
            strSeikyuOutData = strSeikyuOutData & "IkkatsuUri, "
            strSeikyuOutData = strSeikyuOutData & "IkkatsuSeikyu, "

            strSeikyuOutData = strSeikyuOutData & "TaxRitsu, "
            strSeikyuOutData = strSeikyuOutData & "TaxKbn, "
            strSeikyuOutData = strSeikyuOutData & "TaxHasuShori) "

            strSeikyuOutData = strSeikyuOutData & "values ("

            ' This column list must match the order of values built from 1362 to 1388.
            strMeisaiOutData = "INSERT INTO TmpRptHANA4WPSub"

            strMeisaiOutData = strMeisaiOutData & " ("
            ' The OrderNo column of the detail table receives the billing code, not the order
            ' number.
            strMeisaiOutData = strMeisaiOutData & "OrderNo, "
            strMeisaiOutData = strMeisaiOutData & "BlcNo, "
            strMeisaiOutData = strMeisaiOutData & "BlcNoSub, "
            ' MfShohinIdKey receives the order number of the entry.
            strMeisaiOutData = strMeisaiOutData & "MfShohinIdKey, "
            strMeisaiOutData = strMeisaiOutData & "Grp1, "
            strMeisaiOutData = strMeisaiOutData & "Grp2, "
            strMeisaiOutData = strMeisaiOutData & "Grp3, "
            strMeisaiOutData = strMeisaiOutData & "Grp4, "
            strMeisaiOutData = strMeisaiOutData & "HINMEI, "
            strMeisaiOutData = strMeisaiOutData & "PRICE, "
            strMeisaiOutData = strMeisaiOutData & "Suryo, "
            strMeisaiOutData = strMeisaiOutData & "Unit, "

            strMeisaiOutData = strMeisaiOutData & "BuhinMoney, "
            strMeisaiOutData = strMeisaiOutData & "GijutsuMoney, "
            strMeisaiOutData = strMeisaiOutData & "ShohiyoMoney, "
            strMeisaiOutData = strMeisaiOutData & "Tax, "

            ' Pages is the page within the billing code, and MaxPages is the code's IntBlcNo.
            strMeisaiOutData = strMeisaiOutData & "Pages, "
            strMeisaiOutData = strMeisaiOutData & "MaxPages, "
            ' These columns receive the entry's taxable total, dblShoukei, non-taxable total, tax,
            ' 外税 or 内税 mark, rate, dblTax and dblNyukinMem, in that order.
            strMeisaiOutData = strMeisaiOutData & "IkkatsuKazeiMoney, "
            strMeisaiOutData = strMeisaiOutData & "IkkatsuNebiki, "
            strMeisaiOutData = strMeisaiOutData & "IkkatsuHiKazeiMoney, "
            strMeisaiOutData = strMeisaiOutData & "IkkatsuKazeiTax, "
            strMeisaiOutData = strMeisaiOutData & "IkkatsuTaxKbn, "
            strMeisaiOutData = strMeisaiOutData & "IkkatsuTaxRitsu, "
            strMeisaiOutData = strMeisaiOutData & "IkkatsuSeikyuMem, "
            strMeisaiOutData = strMeisaiOutData & "IkkatsuNyukinMem, "
            strMeisaiOutData = strMeisaiOutData & "DateSaled) "

            strMeisaiOutData = strMeisaiOutData & "values ("

            ReDim strKName(0)

            ' Each billing code gets one header row. Slot 0 of strKName stays unset, and the
            ' insert loop starts at 1.
            For IntC = 1 To UBound(strBillCode)
                ReDim Preserve strKName(IntC)
                ' The billing code is written unquoted into OrderNo, so it must be numeric text or
                ' the INSERT fails.
                strKName(IntC) = strBillCode(IntC) & ", "

                ' Each text value goes through P_GetForDbSetString before it is placed inside
                ' quotes.
                strKName(IntC) = strKName(IntC) & "'" & P_GetForDbSetString(strTopRight1(IntC)) & "', "
                strKName(IntC) = strKName(IntC) & "'" & P_GetForDbSetString(strTopRight2(IntC)) & "', "
                ' Vehicle columns stay blank because one sheet covers many orders.
                strKName(IntC) = strKName(IntC) & "'', "
                strKName(IntC) = strKName(IntC) & "'', "
                strKName(IntC) = strKName(IntC) & "'', "
                strKName(IntC) = strKName(IntC) & "'', "
                strKName(IntC) = strKName(IntC) & "'', "
                strKName(IntC) = strKName(IntC) & "'', "
                strKName(IntC) = strKName(IntC) & "'', "
                strKName(IntC) = strKName(IntC) & "'', "
                strKName(IntC) = strKName(IntC) & "'', "
                strKName(IntC) = strKName(IntC) & "'', "
                strKName(IntC) = strKName(IntC) & "'', "
                strKName(IntC) = strKName(IntC) & IntCustomerCd(IntC) & ", "
                strKName(IntC) = strKName(IntC) & "'" & P_GetForDbSetString(strCutomerName(IntC)) & "', "
                strKName(IntC) = strKName(IntC) & "'" & P_GetForDbSetString(strCustomerKana(IntC)) & "', "

                strKName(IntC) = strKName(IntC) & "'" & P_GetForDbSetString(strEigPoint(IntC)) & "', "
                strKName(IntC) = strKName(IntC) & "'" & P_GetForDbSetString(strDepartname(IntC)) & "', "

                ' The city code is written without quotes; the earlier check guarantees it is
                ' numeric text.
                strKName(IntC) = strKName(IntC) & "" & P_GetForDbSetString(strCutomerCityCd(IntC)) & ", "
                strKName(IntC) = strKName(IntC) & "'" & P_GetForDbSetString(strCutomerPostNo(IntC)) & "', "
                strKName(IntC) = strKName(IntC) & "'" & P_GetForDbSetString(strCutomerAddress1(IntC)) & "', "
                strKName(IntC) = strKName(IntC) & "'" & P_GetForDbSetString(strCutomerAddress2(IntC)) & "', "
                strKName(IntC) = strKName(IntC) & "'" & P_GetForDbSetString(strCutomerAddress3(IntC)) & "', "
                strKName(IntC) = strKName(IntC) & "'" & P_GetForDbSetString(strCutomerTelNo(IntC)) & "', "
                strKName(IntC) = strKName(IntC) & "'', "
                ' CustomerCarId is written as 0 in every header row.
                strKName(IntC) = strKName(IntC) & "0, "
                strKName(IntC) = strKName(IntC) & "'" & P_GetForDbSetString(strNotes(IntC)) & "', "
                strKName(IntC) = strKName(IntC) & "'" & P_GetForDbSetString(strCustomerStaff(IntC)) & "', "

                strKName(IntC) = strKName(IntC) & "" & IntStaffCd(IntC) & ", "
                ' BuhinMoneyTotal, GijutsuMoneyTotal and ShohiyoMoneyTotal receive empty text.
                strKName(IntC) = strKName(IntC) & "'', "
                strKName(IntC) = strKName(IntC) & "'', "
                strKName(IntC) = strKName(IntC) & "'', "
                ' Only type 2 gets the amount-basis note in TaxInfo.
                If InIntMemberType = 2 Then
                    strKName(IntC) = strKName(IntC) & "'" & strHead1 & "', "
                Else
                    strKName(IntC) = strKName(IntC) & "'', "
                End If

                ' KazeiTotal and HikazeiTotal receive empty text, as does TotalMoney after the tax
                ' value.
                strKName(IntC) = strKName(IntC) & "'', "
                strKName(IntC) = strKName(IntC) & "'', "
                ' The accumulated tax is written as quoted text.
                strKName(IntC) = strKName(IntC) & "'" & dblShohizei(IntC) & "', "
                strKName(IntC) = strKName(IntC) & "'', "

                ' The title goes into Furikomi1, followed by the four transfer lines.
                strKName(IntC) = strKName(IntC) & "'" & P_GetForDbSetString(strFurikomiSakiTitle) & "', "
                strKName(IntC) = strKName(IntC) & "'" & P_GetForDbSetString(strFurikomiSaki1) & "', "
                strKName(IntC) = strKName(IntC) & "'" & P_GetForDbSetString(strFurikomiSaki2) & "', "
                strKName(IntC) = strKName(IntC) & "'" & P_GetForDbSetString(strFurikomiSaki3) & "', "
                strKName(IntC) = strKName(IntC) & "'" & P_GetForDbSetString(strFurikomiSaki4) & "', "
                strKName(IntC) = strKName(IntC) & "'" & P_GetForDbSetString(strJishaName1) & "', "
                strKName(IntC) = strKName(IntC) & "'" & P_GetForDbSetString(strJishaName2) & "', "
                strKName(IntC) = strKName(IntC) & "'" & P_GetForDbSetString(strJishaPostNo) & "', "
                strKName(IntC) = strKName(IntC) & "'" & P_GetForDbSetString(strJishaAddress1) & "', "
                strKName(IntC) = strKName(IntC) & "'" & P_GetForDbSetString(strJishaAddress2) & "', "
                strKName(IntC) = strKName(IntC) & "'" & P_GetForDbSetString(strJishaAddress3) & "', "
                strKName(IntC) = strKName(IntC) & "'" & P_GetForDbSetString(strJishaTel) & "', "
                strKName(IntC) = strKName(IntC) & "'" & P_GetForDbSetString(strStaffShimei) & "', "
                strKName(IntC) = strKName(IntC) & "'" & P_GetForDbSetString(strHanbaiKbnNm(IntC)) & "', "

                '顧客コード(請求先コード)
                If IsNumeric(strBillingCd(IntC)) = True Then
                    ' BillingCd is written unquoted, so a non-numeric code becomes 0.
                    strKName(IntC) = strKName(IntC) & "" & strBillingCd(IntC) & ", "
                Else
                    strKName(IntC) = strKName(IntC) & "0, "
                End If

                '予備項目
                strKName(IntC) = strKName(IntC) & "'" & P_GetForDbSetString(strYobiMemo0(IntC)) & "', "
                strKName(IntC) = strKName(IntC) & "'" & P_GetForDbSetString(strYobiMemo1(IntC)) & "', "

                ' This is set per billing code: only type 2 gets the asterisk note appended to
                ' YobiMemo2.
                If InIntMemberType = 2 Then
                    strNyukinAlert = "※区分の * 印は課税対象です。"
                Else
                    strNyukinAlert = ""
                End If

                ' YobiMemo2 records the run settings as "<" year month "-" date mode "-" type mode
                ' "-" member type "-" print mode ">". Date mode 1, type 221 and member type 2 give
                ' "-1-221-2-" in the middle.
                strKName(IntC) = strKName(IntC) & "'<" & InStrTargetYYYY & InStrTargetMM & "-" & InIntDateMode & "-" & InIntTypeMode & "-" & InIntMemberType & "-" & Replace(InStrPrintMode, "'", "''") & ">" & strNyukinAlert & "', "

                strKName(IntC) = strKName(IntC) & "'" & P_GetForDbSetString(strYobiMemo3(IntC)) & "', "
                strKName(IntC) = strKName(IntC) & "'" & P_GetForDbSetString(strYobiMemo4(IntC)) & "', "
                strKName(IntC) = strKName(IntC) & "'" & P_GetForDbSetString(strYobiMemo5(IntC)) & "', "
                strKName(IntC) = strKName(IntC) & "'" & P_GetForDbSetString(strYobiMemo6(IntC)) & "', "
                strKName(IntC) = strKName(IntC) & "'" & P_GetForDbSetString(strYobiMemo7(IntC)) & "', "
                strKName(IntC) = strKName(IntC) & "'" & P_GetForDbSetString(strYobiMemo8(IntC)) & "', "
                strKName(IntC) = strKName(IntC) & "'" & P_GetForDbSetString(strYobiMemo9(IntC)) & "', "

                ' These five values are written unquoted from doubles. The request total is
                ' dblIkkatsuSeikyu as last rebuilt after the code's final order.
                strKName(IntC) = strKName(IntC) & "" & dblIkkatsuZenZan(IntC) & ", "
                strKName(IntC) = strKName(IntC) & "" & dblIkkatsuNyukin(IntC) & ", "
                strKName(IntC) = strKName(IntC) & "" & dblIkkatsuZan(IntC) & ", "
                strKName(IntC) = strKName(IntC) & "" & dblIkkatsuUri(IntC) & ", "
                strKName(IntC) = strKName(IntC) & "" & dblIkkatsuSeikyu(IntC) & ", "
                ' Rate, tax kind and rounding come from P_GetZeiritu and are the same for every
                ' billing code. The rate of each order is written per line in IkkatsuTaxRitsu.
                strKName(IntC) = strKName(IntC) & "" & TaxRitsu & ", "
                strKName(IntC) = strKName(IntC) & "" & TaxKbn & ", "
                strKName(IntC) = strKName(IntC) & "" & TaxHasuShori & ") "

            Next

            ' strMeisaiValues starts with only slot 0, so detail values begin at index 1.
            IntMeisaiOutCount = 0
            ReDim strMeisaiValues(IntMeisaiOutCount)

            IntEdaMaxVal = 0
            IntPageCount = 1
            IntBlcNoCount = 0
            ' IntRecCount restarts at 1, so IntBlcNo(IntRecCount) follows the codes again in line
            ' order.
            IntRecCount = 1
            IntBaseFirst = 0

            For IntC = 1 To UBound(strTmpKey)

                IntMeisaiOutCount = IntMeisaiOutCount + 1
                ReDim Preserve strMeisaiValues(IntMeisaiOutCount)

                IntEdaMaxVal = IntEdaMaxVal + 1

                If IntEdaMaxVal = 1 Then
                    IntBaseFirst = CInt(strTmpKey(IntC))
                End If

                ' When the billing code changes, the rest of the current page is filled with blank
                ' rows so the next code starts on a new page. The padding first uses the slot
                ' already reserved at 1330 for the current line, then reserves a fresh slot after
                ' each blank row. The current line therefore still lands in an empty slot.
                If IntBaseFirst <> strTmpKey(IntC) Then
                    '請求先が変わったらページの残り行を埋める
                    If IntBlcNoCount < IntMaxLine Then
                        For IntD = IntBlcNoCount + 1 To IntMaxLine
                            IntBlcNoCount = IntBlcNoCount + 1
                            ' Each padding row is built by P_SetMemberDataDefault from the old
                            ' code, the running line number, "0", the page and the old code's
                            ' IntBlcNo.
                            strMeisaiValues(IntMeisaiOutCount) = P_SetMemberDataDefault(IntBaseFirst.ToString, (IntBlcNoCount + (IntPageCount - 1) * IntMaxLine).ToString, "0", IntPageCount, IntBlcNo(IntRecCount))
                            IntMeisaiOutCount = IntMeisaiOutCount + 1
                            ReDim Preserve strMeisaiValues(IntMeisaiOutCount)
                        Next
                    End If
                    ' After padding, the page, the line count, the base code and the group index
                    ' all restart for the new code.
                    IntPageCount = 1
                    IntBlcNoCount = 0
                    IntBaseFirst = CInt(strTmpKey(IntC))
                    IntRecCount = IntRecCount + 1
                End If

                IntBlcNoCount = IntBlcNoCount + 1
                If IntBlcNoCount > IntMaxLine Then
                    IntPageCount = IntPageCount + 1
                    IntBlcNoCount = 1
                End If

                strMeisaiValues(IntMeisaiOutCount) = ""
                ' In detail rows the OrderNo column holds the billing code, the same value the
                ' header row stores in its OrderNo column. Header and detail rows of one sheet
                ' therefore share that key, and the real order number goes to MfShohinIdKey.
                strMeisaiValues(IntMeisaiOutCount) = strMeisaiValues(IntMeisaiOutCount) & strTmpKey(IntC) & ", "
                ' BlcNo is the running line number across the code's pages.
                strMeisaiValues(IntMeisaiOutCount) = strMeisaiValues(IntMeisaiOutCount) & CStr(IntBlcNoCount + (IntPageCount - 1) * IntMaxLine) & ", "
                ' BlcNoSub takes IntTmpMeisaiCount, which is 1 for every entry.
                strMeisaiValues(IntMeisaiOutCount) = strMeisaiValues(IntMeisaiOutCount) & IntTmpMeisaiCount(IntC) & ", "
                strMeisaiValues(IntMeisaiOutCount) = strMeisaiValues(IntMeisaiOutCount) & IntOrderNoMax(IntC) & ", "
                ' Grp1 to Grp4 are never filled here and are always written as empty strings.
                strMeisaiValues(IntMeisaiOutCount) = strMeisaiValues(IntMeisaiOutCount) & "'" & strGrp1(IntC) & "', "
                strMeisaiValues(IntMeisaiOutCount) = strMeisaiValues(IntMeisaiOutCount) & "'" & strGrp2(IntC) & "', "
                strMeisaiValues(IntMeisaiOutCount) = strMeisaiValues(IntMeisaiOutCount) & "'" & strGrp3(IntC) & "', "
                strMeisaiValues(IntMeisaiOutCount) = strMeisaiValues(IntMeisaiOutCount) & "'" & strGrp4(IntC) & "', "
                ' Only HINMEI goes through P_GetForDbSetString. Suryo, Unit and Tax have single
                ' quotes doubled by Replace, which keeps a quote valid inside a SQL text literal.
                strMeisaiValues(IntMeisaiOutCount) = strMeisaiValues(IntMeisaiOutCount) & "'" & P_GetForDbSetString(strHinmei(IntC)) & "', "
                strMeisaiValues(IntMeisaiOutCount) = strMeisaiValues(IntMeisaiOutCount) & "'" & strPrice(IntC) & "', "
                strMeisaiValues(IntMeisaiOutCount) = strMeisaiValues(IntMeisaiOutCount) & "'" & Replace(strSuryo(IntC), "'", "''") & "', "
                strMeisaiValues(IntMeisaiOutCount) = strMeisaiValues(IntMeisaiOutCount) & "'" & Replace(strUnit(IntC), "'", "''") & "', "
                ' strBuhinMoney, strGijutsuMoney and strShohiyoMoney are not assigned in this
                ' function, so these columns come out as empty text.
                strMeisaiValues(IntMeisaiOutCount) = strMeisaiValues(IntMeisaiOutCount) & "'" & strBuhinMoney(IntC) & "', "
                strMeisaiValues(IntMeisaiOutCount) = strMeisaiValues(IntMeisaiOutCount) & "'" & strGijutsuMoney(IntC) & "', "
                strMeisaiValues(IntMeisaiOutCount) = strMeisaiValues(IntMeisaiOutCount) & "'" & strShohiyoMoney(IntC) & "', "
                strMeisaiValues(IntMeisaiOutCount) = strMeisaiValues(IntMeisaiOutCount) & "'" & Replace(strTax(IntC), "'", "''") & "', "
                strMeisaiValues(IntMeisaiOutCount) = strMeisaiValues(IntMeisaiOutCount) & IntPageCount & ", "
                strMeisaiValues(IntMeisaiOutCount) = strMeisaiValues(IntMeisaiOutCount) & IntBlcNo(IntRecCount) & ", "
                strMeisaiValues(IntMeisaiOutCount) = strMeisaiValues(IntMeisaiOutCount) & "" & dblKazeiTotal(IntC) & ", "
                strMeisaiValues(IntMeisaiOutCount) = strMeisaiValues(IntMeisaiOutCount) & "" & dblShoukei(IntC) & ", "
                strMeisaiValues(IntMeisaiOutCount) = strMeisaiValues(IntMeisaiOutCount) & "" & dblHikazeTotal(IntC) & ", "
                strMeisaiValues(IntMeisaiOutCount) = strMeisaiValues(IntMeisaiOutCount) & "" & dblKazeiSoukei(IntC) & ", "
                ' strKazei is 外税 or 内税 on an order's first entry and empty text on other entries.
                strMeisaiValues(IntMeisaiOutCount) = strMeisaiValues(IntMeisaiOutCount) & "'" & strKazei(IntC) & "', "
                strMeisaiValues(IntMeisaiOutCount) = strMeisaiValues(IntMeisaiOutCount) & "" & dblTaxRitsu2(IntC) & ", "
                strMeisaiValues(IntMeisaiOutCount) = strMeisaiValues(IntMeisaiOutCount) & "" & dblTax(IntC) & ", "
                strMeisaiValues(IntMeisaiOutCount) = strMeisaiValues(IntMeisaiOutCount) & "" & dblNyukinMem(IntC) & ", "
                strMeisaiValues(IntMeisaiOutCount) = strMeisaiValues(IntMeisaiOutCount) & "'" & datDateSaled1(IntC) & "') "

            Next

            '最終ページの残り行を埋める
            If IntBlcNoCount < IntMaxLine Then
                ' The last billing code's final page is padded the same way. A final page that is
                ' already full gets no padding.
                For IntD = IntBlcNoCount + 1 To IntMaxLine
                    IntMeisaiOutCount = IntMeisaiOutCount + 1
                    ReDim Preserve strMeisaiValues(IntMeisaiOutCount)
                    IntBlcNoCount = IntBlcNoCount + 1
                    strMeisaiValues(IntMeisaiOutCount) = P_SetMemberDataDefault(IntBaseFirst.ToString, (IntBlcNoCount + (IntPageCount - 1) * IntMaxLine).ToString, "0", IntPageCount, IntBlcNo(IntRecCount))
                Next
            End If

            ' All header and detail inserts go into one transaction on the temp connection. The
            ' commit happens only when at least one row was written, and the billing code count is
            ' returned only then.
            objTransaction = PubCnectTemp1.BeginTransaction(IsolationLevel.ReadCommitted)
            IntErrorCount = 0
            IntRecCountCommitCheck = 0
            ' The first failing insert jumps to the Catch, so no later rows are sent.
            Try

            ' Header rows are inserted first, then detail rows.
            For IntC = 1 To UBound(strKName)
                ' Header values and detail values are only sent when they hold text; slot 0 of
                ' each list is skipped by starting at 1.
                If Trim(strKName(IntC) & Space(1)) <> "" Then
                    ' Each command is tied to objTransaction, which OleDb requires for commands on
                    ' a connection with a pending transaction.
                    objCmdW = New OleDbCommand(strSeikyuOutData & strKName(IntC), PubCnectTemp1)
                    objCmdW.Transaction = objTransaction
                    objCmdW.ExecuteNonQuery()
                    objCmdW.Dispose()
                    IntRecCountCommitCheck = IntRecCountCommitCheck + 1
                End If
            Next

            If IntErrorCount = 0 Then
                For IntC = 1 To UBound(strMeisaiValues)
                    If Trim(strMeisaiValues(IntC) & Space(1)) <> "" Then
                        objCmdW2 = New OleDbCommand(strMeisaiOutData & strMeisaiValues(IntC), PubCnectTemp1)
                        objCmdW2.Transaction = objTransaction
                        objCmdW2.ExecuteNonQuery()
                        objCmdW2.Dispose()
                        IntRecCountCommitCheck = IntRecCountCommitCheck + 1
                    End If
                Next
            End If
            Catch ex As Exception
                IntErrorCount = IntErrorCount + 1
            End Try

            ' The rollback removes every row this run inserted, and the function keeps its return
            ' value of 0.
            If IntErrorCount > 0 Then
                objTransaction.Rollback()
            ElseIf IntRecCountCommitCheck > 0 Then
                objTransaction.Commit()
                ' UBound(strBillCode) is the number of distinct billing codes, because slot 0 is
                ' unused.
                P_MakeTmpRptCP8DB_Ikkatus = UBound(strBillCode)
            End If

            ' The temp database is closed only when this function opened it.
            If blnCallExitSubFlg = True Then
                ' A temp database that was already open when the function started is left open.
                S_JetMdbCloseTempMdb1()
            End If

        End If

    End Function

End Module
