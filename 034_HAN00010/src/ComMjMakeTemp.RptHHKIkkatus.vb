' Builds the bulk-billing invoice work tables. It clears TmpRptHANA4WPMain and TmpRptHANA4WPSub,
' then reads qualifying slips from PubCnDat sorted by bill-to code, sale date and slip number. The
' slips are folded into parallel header arrays (one entry per bill-to) and detail arrays (one
' entry per printed row). Memo text is wrapped to the print width, pages are counted per bill-to,
' and each bill-to's last page is padded with blank rows. Everything is then inserted into TEMP1
' in one transaction. Slip numbers and deposit index lists come back through the ByRef arrays; the
' bill-to count is returned only after a commit, otherwise 0.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Partial Module ComMjMakeTemp

    '''=========================================================================
    '''<summary>一括請求の伝票を請求先ごとに集計して帳票ワークを作成</summary>
    '''<param name="InStrTargetYYYY">対象年(YYYY)</param>
    '''<param name="InStrTargetMM">対象月(MM)</param>
    '''<param name="InIntDateMode">日付モード</param>
    '''<param name="InIntTypeMode">帳票出力タイプ</param>
    '''<param name="InStrNyukinYYYYMMDD">入金計算対象( YYYYMMDD)</param>
    '''<param name="OutStrOrderTableIndex">発生した一括伝票インデックス配列</param>
    '''<param name="OutStrNyukinAddTableIndex">追加：入金済一括伝票インデックス配列(BillCd,Date,No)</param>
    '''<param name="OutStrNyukinDelTableIndex">最新回収基準日に合わせ削除した一括情報インデックス配列(BillCd,Date,No)</param>
    '''<param name="InIntMemberType">明細出力対象</param>
    '''<param name="InStrPrintMode">帳票印字モード</param>
    '''<returns>請求先件数</returns>
    '''=========================================================================
    Public Function P_MakeTmpRptHHK_Ikkatus(ByVal InStrTargetYYYY As String, _
                                       ByVal InStrTargetMM As String, _
                                       ByVal InIntDateMode As Integer, _
                                       ByVal InIntTypeMode As Integer, _
                                       ByVal InStrNyukinYYYYMMDD As String, _
                                       ByRef OutStrOrderTableIndex() As String, _
                                       ByRef OutStrNyukinAddTableIndex() As String, _
                                       ByRef OutStrNyukinDelTableIndex() As String, _
                                       ByVal InIntMemberType As Integer, _
                                       ByVal InStrPrintMode As String) As Integer

        ' Set to True only when this function opens TEMP1 itself because PubBlnOpenModeTemp1 was
        ' False. The closing step at the end checks it, so a connection that was already open is
        ' left open.
        Dim WW_OpenTemp1 As Boolean                     'TEMP1をこの処理でオープンした
        Dim WW_ZeiKeisan As Integer                     '消費税端数処理
        Dim WW_ZeiKbn As Integer                        '0:外税 1:内税
        ' Ends the loop that shortens a memo line piece by piece until each piece fits
        ' WW_MeisaiMaxLine. It becomes True once the cut position reaches the line length.
        Dim pblnEnd As Boolean                          'ループフラグ
        Dim pblnBrk As Boolean                          '改行フラグ

        Dim WW_Command As OleDbCommand
        Dim WW_Reader As OleDbDataReader
        Dim WW_Transaction As OleDbTransaction
        Dim WW_Command_Temp As OleDbCommand
        Dim WW_Command_Temp2 As OleDbCommand

        '明細（一括伝票）
        Dim WW_KazeiMoney() As Double
        ' These detail arrays grow in lockstep with WW_CntTmp2, one element per printed row,
        ' starting at index 1. Index 0 is the empty slot left by the first ReDim. Every ReDim
        ' Preserve of one array must be matched for all of them, or a later row would index past
        ' the end of the array that was missed.
        Dim WW_HikazeiMoney() As Double
        Dim WW_KazeiTax() As Double
        Dim WW_Nebiki() As Double
        Dim WW_TaxRitsu() As Double
        Dim WW_SeikyuMem() As Double
        Dim WW_NyukinMem() As Double

        'ヘッダ（請求先）
        Dim WW_ZenkaiSeikyu() As Double                 '前回ご請求額
        Dim WW_ZenkaiNyukin() As Double                 '入金額(今回回収額)
        Dim WW_ZenkaiZan() As Double                    '繰越残高
        Dim WW_ZenkaiUri() As Double                    '今回売上額
        Dim WW_Seikyu() As Double                       '今回ご請求額
        Dim WW_ShohizeiMoney() As Double                '消費税金額

        ' Measured width of the candidate memo piece. It is compared with WW_MeisaiMaxLine (410
        ' for types 201-204, 372 for 221/222/224) to decide whether the piece fits in one detail
        ' row.
        Dim WW_NeedWidth As Double                      '印字に必要な幅
        Dim WW_MeisaiMaxLine As Double                  '明細の印字幅
        ' Hold the current slip's billed amount and tax from the tax-mode branch. They are added
        ' to the bill-to totals only once per slip, when the first line of the heading memo entry
        ' is handled, so the extra rows a slip produces never add its amount again.
        Dim WW_OrderTotalGaku As Double                 '伝票の請求額
        Dim WW_TotalTaxGaku As Double                   '伝票の消費税
        Dim WW_ZeiRitsu As Double                       '消費税率

        Dim WW_CHANGE_KIJYUNBI As Date
        Dim WW_GENGO As String

        Dim WW_BbCnt As Integer
        Dim WW_StrLen As Integer
        ' During the two page passes these hold the bill-to code of the current group and the page
        ' number inside that group. The code is converted with CInt, so bill-to codes must be
        ' numeric there.
        Dim WW_Hantei1 As Integer                       '比較中の請求先
        Dim WW_Hantei2 As Integer                       '頁番号
        Dim WW_Cnt As Integer
        Dim WW_Cnt2 As Integer
        Dim WW_IntReccntErr As Integer
        ' Number of detail rows so far. One slip produces one row, plus one more for every extra
        ' memo line or wrapped piece.
        Dim WW_CntTmp2 As Integer                       '明細件数
        Dim WW_ReccntMax As Integer                     '請求先件数
        Dim WW_Line As Integer
        Dim WW_Sub_IntReccnt As Integer
        Dim WW_CntTmp3 As Integer
        Dim WW_CutLen As Integer
        Dim WW_CutPos As Integer
        Dim WW_PrintCnt As Integer
        ' WW_IntMaxLine is the row limit of the page being filled. The detail pass swaps in
        ' WW_IntMaxLine2 from page 2 on and restores WW_IntMaxLineW whenever the bill-to changes.
        Dim WW_IntMaxLine As Integer
        Dim WW_IntMaxLineW As Integer                   '1頁目の行数
        Dim WW_IntMaxLine2 As Integer                   '2頁目以降の行数
        Dim WW_MemCnt As Integer
        Dim WW_SplitCount As Integer
        Dim WW_HitBillCdIndex As Integer
        Dim WW_NyukinAddCnt As Integer
        Dim WW_NyukinDelCnt As Integer
        Dim WW_OrderCnt As Integer
        Dim WW_FromPos As Integer
        Dim WW_BreakLinePos As Integer

        Dim WW_CustomerCd() As Integer
        Dim WW_StaffCd() As Integer
        ' Page count per bill-to. The first page pass fills it, and it is written as MaxPages on
        ' every detail and padding row of that bill-to.
        Dim WW_ArrayProcMemCnt() As Integer             '請求先ごとの頁数
        Dim WW_MemberRowIndex() As Integer
        Dim WW_BlcNoSub() As Integer
        Dim WW_OrderNo() As Integer
        Dim WW_Array_PageZenkai() As Integer
        Dim WW_Array_PageGen() As Integer

        Dim WW_BillCd() As String
        Dim WW_BillCdIndex() As String
        Dim WW_BillTopRight1() As String
        Dim WW_BillTopRight2() As String
        Dim WW_CutomerName() As String
        Dim WW_CustomerKana() As String
        Dim WW_CustomerGroupName() As String
        Dim WW_CustomerStaffName() As String
        Dim WW_CutomerCityCd() As String
        Dim WW_CutomerPostNo() As String
        Dim WW_CutomerAddress1() As String
        Dim WW_CutomerAddress2() As String
        Dim WW_CutomerAddress3() As String
        Dim WW_CutomerTelNoView() As String
        Dim WW_Notes() As String
        Dim WW_StaffName() As String
        Dim WW_HanbaiKbnNm() As String
        Dim WW_YobiMemo0() As String
        Dim WW_YobiMemo1() As String
        Dim WW_YobiMemo2() As String
        Dim WW_YobiMemo3() As String
        Dim WW_YobiMemo4() As String
        Dim WW_YobiMemo5() As String
        Dim WW_YobiMemo6() As String
        Dim WW_YobiMemo7() As String
        Dim WW_YobiMemo8() As String
        Dim WW_YobiMemo9() As String

        Dim WW_CutomerBanchi As String
        Dim WW_CutomerBuillName As String
        Dim WW_CutomerChoikiName As String
        Dim WW_CutomerCityName As String
        Dim WW_CutomerPrefName As String
        Dim WW_CutomerRoomNo As String
        Dim WW_KbnCustomerSave As String

        ' Bill-to code of each detail row. Both page passes detect the end of a group only by a
        ' change in this value between consecutive rows, so they depend on the ORDER BY keeping
        ' one bill-to's slips together.
        Dim WW_ArrayMemberMem() As String               '明細の請求先
        Dim WW_Grp1() As String
        Dim WW_Grp2() As String
        Dim WW_Grp3() As String
        Dim WW_Grp4() As String
        Dim WW_Hinmei() As String
        Dim WW_Price() As String
        Dim WW_Suryo() As String
        Dim WW_Unit() As String
        Dim WW_BuhinMoney() As String
        Dim WW_GijutsuMoney() As String
        Dim WW_ShohiyoMoney() As String
        Dim WW_Tax() As String
        Dim WW_ZeikomiKbnName() As String
        Dim WW_DateSaled() As String

        ' These hold value lists only. At insert time each entry is appended to W_Command91 or
        ' W_Command92, which hold the INSERT column lists, so the column order there must match
        ' the value order built here.
        Dim WW_Command1() As String                     'TmpRptHANA4WPMain 値
        Dim WW_Command2() As String                     'TmpRptHANA4WPSub 値
        Dim W_Command91 As String
        Dim W_Command92 As String

        ' Per-slip memo buffers. Index 0 is the slip heading line. Indexes 1 and up are item lines
        ' filled by P_GetFullMemberForIkkatsu, whose price, quantity, unit, amount and tax sit at
        ' the same index in the parallel arrays.
        Dim WW_MemoString() As String                   '明細メモ
        Dim WW_MemPrice() As String
        Dim WW_MemSuryo() As String
        Dim WW_MemUnit() As String
        Dim WW_MemSeikyu() As String
        Dim WW_MemTax() As String
        Dim WW_MemoLines() As String

        Dim WW_Array_HidukeZenkai() As String
        Dim WW_Array_HidukeGen() As String

        Dim WW_Sql As String
        Dim WW_Sql_Frm As String
        Dim WW_Sql_Wh As String
        Dim WW_Sql_OrderBy As String

        Dim WW_HeadCntTable1 As String
        Dim WW_HeadCntTable2 As String
        Dim WW_UrikakeTable As String

        Dim WW_DateKikan As String                      '終了日文字列
        Dim WW_Remarks As String
        Dim WW_RemarkPrn As String
        Dim WW_ZeiKbnLabel As String

        Dim WW_StrWork As String
        Dim WW_Array() As String

        Dim WW_Furikomi1 As String                      '振込先
        Dim WW_Furikomi2 As String
        Dim WW_Furikomi3 As String
        Dim WW_Furikomi4 As String
        Dim WW_Furikomi5 As String

        Dim WW_JishaNm1 As String                       '自社情報
        Dim WW_JishaNm2 As String
        Dim WW_JishaPostNo As String
        Dim WW_JishaAdress1 As String
        Dim WW_JishaAdress2 As String
        Dim WW_JishaAdress3 As String
        Dim WW_JishaTelFax As String
        Dim WW_UserNmTopInfo As String

        ' Both work tables are emptied before anything else. If either delete fails, a message is
        ' shown and the function returns 0 without reading any slips.
        If P_JetTempMdb1TableDelete("TmpRptHANA4WPMain") = False Then
            Call S_MsgBox("TmpRptHANA4WPMain DELETE 失敗 処理を中止します。", "S", 1)
            P_MakeTmpRptHHK_Ikkatus = 0
            Exit Function
        End If

        If P_JetTempMdb1TableDelete("TmpRptHANA4WPSub") = False Then
            Call S_MsgBox("TmpRptHANA4WPSub DELETE 失敗 処理を中止します。", "S", 1)
            P_MakeTmpRptHHK_Ikkatus = 0
            Exit Function
        End If

        'システムマスタの消費税率
        'WW_ZeiKbn   0:外税1:内税 
        'WW_ZeiKeisan　消費税端数処理
        WW_ZeiRitsu = P_GetZeiritu(1, WW_ZeiKbn, WW_ZeiKeisan)

        ' Any value other than 0 is treated as tax-inclusive. The label is stored in YobiMemo1 for
        ' every bill-to, while WW_Remarks reaches the TaxInfo column only in member type 2.
        If WW_ZeiKbn = 0 Then
            WW_ZeiKbnLabel = "消費税等"
            WW_Remarks = "※金額は税抜金額です。"
        Else
            WW_ZeiKbnLabel = "内消費税等"
            WW_Remarks = "※金額は税込金額です。"
        End If

        If InIntMemberType = 1 Or InIntMemberType = 3 Then
            WW_RemarkPrn = ""
        Else
            WW_RemarkPrn = "※区分の * 印は課税対象です。"
        End If

        '該当月末日の選出
        WW_DateKikan = P_DateFormat2(P_GetDateFinishDay(InStrTargetYYYY & "/" & InStrTargetMM & "/01"), 201)

        ' The type mode fixes the rows per page and the print width. Any other value exits at once
        ' with return value 0, after both work tables have already been cleared.
        Select Case InIntTypeMode
            Case 201, 202, 203, 204

                ' A value of "0" in margine.ini, also the default when the key is missing, selects
                ' the larger row counts: 38 on every page for 201 and 204, and 33 on page 1 then
                ' 38 for 202 and 203. Any other value gives 28 on page 1 and 33 after for all four
                ' types.
                If P_IniRead(PubStrCurrentPath & "margine.ini",
                             ObjCnAppKeyHaed & InIntTypeMode.ToString,
                             ObjCnKeyRptType, "0") = "0" Then
                    Select Case InIntTypeMode
                        Case 201, 204
                            WW_IntMaxLine = 38
                            WW_IntMaxLine2 = 38
                        Case Else
                            WW_IntMaxLine = 33
                            WW_IntMaxLine2 = 38
                    End Select
                Else
                    WW_IntMaxLine = 28
                    WW_IntMaxLine2 = 33
                End If

                WW_HeadCntTable1 = "TblDtOrderHanMain"
                WW_HeadCntTable2 = "TblDtOrderHanMember"
                WW_UrikakeTable = "TblDtUrikakeDataHan"

                ' Width budget for one detail row, in the units returned by
                ' P_GetNeedPrintWidthTextVer. The 221/222/224 types instead use 41 rows on every
                ' page and the narrower 372.
                WW_MeisaiMaxLine = 410

            Case 221, 222, 224
                WW_IntMaxLine = 41
                WW_IntMaxLine2 = 41

                WW_HeadCntTable1 = "TblDtOrderHanMain"
                WW_HeadCntTable2 = "TblDtOrderHanMember"
                WW_UrikakeTable = "TblDtUrikakeDataHan"

                WW_MeisaiMaxLine = 372

            Case Else
                Exit Function

        End Select

        ' Saved first-page row count. WW_IntMaxLine is overwritten with the later-page count
        ' during the detail pass and must be reset from this at the start of each bill-to.
        WW_IntMaxLineW = WW_IntMaxLine

        WW_CHANGE_KIJYUNBI = Now

        '*****************************  prolog  *****************************
        WW_StrWork = P_JishaJohoRead()
        ' P_JishaJohoRead returns the company record as tab-separated fields read by position up
        ' to index 16. The split must therefore yield at least 17 fields, or the indexing below
        ' throws.
        WW_Array = WW_StrWork.Split(CChar(vbTab))

        WW_Furikomi1 = "(お振込先)"
        ' The transfer-destination lines are assembled from fields 9 to 14; the first line is a
        ' fixed caption.
        WW_Furikomi2 = WW_Array(9) & Space(1) & WW_Array(10)
        WW_Furikomi3 = WW_Array(14) & Space(1) & WW_Array(11)
        WW_Furikomi4 = WW_Array(12)
        WW_Furikomi5 = WW_Array(13)

        WW_JishaNm1 = WW_Array(0)                       '会社名１
        WW_JishaNm2 = WW_Array(1)                       '会社名２
        WW_JishaPostNo = "〒" & WW_Array(2)             '自社郵便番号
        WW_StrWork = WW_Array(3) & WW_Array(4) & WW_Array(5) & WW_Array(6)
        If WW_StrWork.Length <= 24 Then
            WW_JishaAdress1 = WW_StrWork
            WW_JishaAdress2 = ""
            WW_JishaAdress3 = ""
        Else
            WW_StrWork = WW_Array(3) & WW_Array(4) & WW_Array(5)
            If WW_StrWork.Length <= 24 Then
                WW_JishaAdress1 = WW_StrWork
                WW_JishaAdress2 = P_GetStringRight(StrConv(Space(24), VbStrConv.Wide) & WW_Array(6), 23)
                WW_JishaAdress3 = ""
            Else
                WW_JishaAdress1 = WW_Array(3) & WW_Array(4)
                WW_JishaAdress2 = WW_Array(5)
                WW_JishaAdress3 = WW_Array(6)
            End If
        End If

        ' Telephone and fax share one line, separated by a space; field 16 feeds UserNmTopInfo.
        WW_JishaTelFax = WW_Array(7) & Space(1) & WW_Array(8)
        WW_UserNmTopInfo = WW_Array(16)

        ' BILL_CD is the slip's own CustomerCd when BillKubun is '2', and the customer master code
        ' joined through BillingCd otherwise. It is the grouping key for the whole function and
        ' matches the IIf used in ORDER BY.
        WW_Sql = "SELECT "

        '請求先コード
        WW_Sql &= "IIf(" & WW_HeadCntTable1 & ".BillKubun='2'," & WW_HeadCntTable1 & ".CustomerCd,TblMfCustomer.CustomerCd) AS BILL_CD, "

        '販売日付
        WW_Sql &= WW_HeadCntTable1 & ".DateSeikyu, "
        WW_Sql &= WW_HeadCntTable1 & ".DateSaled, "
        WW_Sql &= WW_HeadCntTable1 & ".DatePrintSeikyusho,"
        WW_Sql &= WW_HeadCntTable1 & ".DateNoki,"

        '整理番号
        WW_Sql &= WW_HeadCntTable1 & ".OrderNo, "
        WW_Sql &= WW_HeadCntTable1 & ".ReportType, "

        WW_Sql &= WW_HeadCntTable1 & ".TotalGokeiGaku, "
        WW_Sql &= WW_HeadCntTable1 & ".TotalZeinukiGaku, "
        WW_Sql &= WW_HeadCntTable1 & ".TotalKazeiTaishoGaku, "
        WW_Sql &= WW_HeadCntTable1 & ".TotalHikazeiTaishoGaku, "
        WW_Sql &= WW_HeadCntTable1 & ".TaxRitsu as TaxRitsuMain, "

        '課税区分
        WW_Sql &= WW_HeadCntTable1 & ".TaxKbn, "

        '消費税端数処理
        WW_Sql &= WW_HeadCntTable1 & ".TaxHasuShori, "

        '消費税額
        WW_Sql &= WW_HeadCntTable1 & ".TotalTaxGaku, "

        '技術合計
        WW_Sql &= WW_HeadCntTable1 & ".TotalGijutsu, "

        '部品合計
        WW_Sql &= WW_HeadCntTable1 & ".TotalBuhin, "

        WW_Sql &= WW_HeadCntTable1 & ".TotalSonota, "
        WW_Sql &= WW_HeadCntTable1 & ".TotalZeiHoken, "

        '値引
        WW_Sql &= WW_HeadCntTable1 & ".TotalNebiki, "

        '原価
        WW_Sql &= WW_HeadCntTable1 & ".TotalGenka, "

        '車名
        WW_Sql &= WW_HeadCntTable1 & ".CarName, "

        '車種
        WW_Sql &= WW_HeadCntTable1 & ".CarKindNm, "

        '年式(グレード)
        WW_Sql &= WW_HeadCntTable1 & ".GradeType, "

        '型式
        WW_Sql &= WW_HeadCntTable1 & ".Katashiki, "

        '陸運局
        WW_Sql &= WW_HeadCntTable1 & ".RikuunKyoku, "

        '車両番号
        WW_Sql &= WW_HeadCntTable1 & ".NumPlateNum1, "
        WW_Sql &= WW_HeadCntTable1 & ".NumPlateKigo, "
        WW_Sql &= WW_HeadCntTable1 & ".NumPlateNum2, "

        '車台番号
        WW_Sql &= WW_HeadCntTable1 & ".ShadaiBango, "

        '走行距離
        WW_Sql &= WW_HeadCntTable1 & ".SokoKyori, "

        '型式指定番号
        WW_Sql &= WW_HeadCntTable1 & ".KatashikiNo, "

        '類別区分番号
        WW_Sql &= WW_HeadCntTable1 & ".RuibetsuNo, "

        '初年度
        WW_Sql &= WW_HeadCntTable1 & ".ShonenGengo, "
        WW_Sql &= WW_HeadCntTable1 & ".ShonenNen, "
        WW_Sql &= WW_HeadCntTable1 & ".ShonenTuki, "

        '車検
        WW_Sql &= WW_HeadCntTable1 & ".DateShaken, "

        '原動機の型式
        WW_Sql &= WW_HeadCntTable1 & ".GendokiKatashiki, "

        '登録年月日
        WW_Sql &= WW_HeadCntTable1 & ".DateToroku, "

        '得意先コード
        WW_Sql &= WW_HeadCntTable1 & ".CustomerCd, "

        '得意先名
        WW_Sql &= WW_HeadCntTable1 & ".CutomerName, "

        '得意先カナ
        WW_Sql &= WW_HeadCntTable1 & ".CustomerKana, "

        '得意先部
        WW_Sql &= WW_HeadCntTable1 & ".CustomerGroupName, "

        '得意先担当者
        WW_Sql &= WW_HeadCntTable1 & ".CustomerStaffName, "

        WW_Sql &= WW_HeadCntTable1 & ".CutomerCityCd, "

        '〒
        WW_Sql &= WW_HeadCntTable1 & ".CutomerPostNo, "

        '都道府県
        WW_Sql &= WW_HeadCntTable1 & ".CutomerPrefName, "

        '市区町村
        WW_Sql &= WW_HeadCntTable1 & ".CutomerCityName, "

        '町域
        WW_Sql &= WW_HeadCntTable1 & ".CutomerChoikiName, "

        '番地
        WW_Sql &= WW_HeadCntTable1 & ".CutomerBanchi, "

        '建物名
        WW_Sql &= WW_HeadCntTable1 & ".CutomerBuillName, "

        '部屋番号
        WW_Sql &= WW_HeadCntTable1 & ".CutomerRoomNo, "

        'TEL
        WW_Sql &= WW_HeadCntTable1 & ".CutomerTelNo, "

        'TEL内線
        WW_Sql &= WW_HeadCntTable1 & ".CutomerTel_InSideNo, "

        'TEL携帯
        WW_Sql &= WW_HeadCntTable1 & ".CutomerTel_CellNo, "

        'FAX
        WW_Sql &= WW_HeadCntTable1 & ".CutomerTel_FaxNo, "

        '得意先車両ID
        WW_Sql &= WW_HeadCntTable1 & ".CustomerCarId, "

        '区分：得意先
        WW_Sql &= WW_HeadCntTable1 & ".KbnCustomer, "

        '摘要
        WW_Sql &= WW_HeadCntTable1 & ".Notes, "

        '営業担当者
        WW_Sql &= WW_HeadCntTable1 & ".StaffName, "

        '営業担当者コード
        WW_Sql &= WW_HeadCntTable1 & ".StaffCd, "

        WW_Sql &= WW_HeadCntTable1 & ".YushoMushoKbn, "

        '指示書発行日
        WW_Sql &= WW_HeadCntTable1 & ".DatePrintShijisho, "

        '請求区分
        WW_Sql &= WW_HeadCntTable1 & ".BillKubun, "

        '枝番号
        WW_Sql &= WW_HeadCntTable1 & ".BlanchNo, "

        '請求先
        WW_Sql &= WW_HeadCntTable1 & ".BillingCd, "

        '販売区分
        WW_Sql &= WW_HeadCntTable1 & ".HanbaiKbn, "

        'ヘッダー文
        WW_Sql &= WW_HeadCntTable1 & ".YobiText1 as HeadString, "

        '一括請求親子区分
        WW_Sql &= WW_HeadCntTable1 & ".YobiNum1 as BillKubunCst, "

        '削除フラグ
        WW_Sql &= WW_HeadCntTable1 & ".DeleteFlg "

        ' The LEFT JOIN supplies TblMfCustomer.CustomerCd for the BILL_CD expression. Slips whose
        ' BillingCd has no master row are still returned, with that column null.
        WW_Sql_Frm = "FROM " & WW_HeadCntTable1 & " LEFT JOIN TblMfCustomer ON "
        WW_Sql_Frm &= WW_HeadCntTable1 & ".BillingCd = TblMfCustomer.CustomerCd "

        ' Besides the four billing cases below, a slip must be undeleted and have a non-empty sale
        ' date on or before the month-end cut-off. Appending '' before TRIM turns a null into an
        ' empty string, so the emptiness test works.
        WW_Sql_Wh = " WHERE("
        WW_Sql_Wh &= "(" & WW_HeadCntTable1 & ".DeleteFlg='0') And "

        '販売日付
        WW_Sql_Wh &= "(TRIM(" & WW_HeadCntTable1 & ".DateSaled & '') <>'') And "
        WW_Sql_Wh &= "(Format$(TRIM(" & WW_HeadCntTable1 & ".DateSaled & ''),'yyyymmdd')<='" & WW_DateKikan & "')  AND "

        ' Four alternatives are ORed together. Single billing (BillKubun '2') not yet printed;
        ' single billing printed for the target BillYear and BillMonth; bulk child (BillKubun '3'
        ' with YobiNum1=2) not yet printed; and bulk child printed for the target month. An
        ' unprinted slip from an earlier month keeps appearing until it is printed.
        WW_Sql_Wh &= "("
        '単独請求：未発行
        WW_Sql_Wh &= "((TRIM(" & WW_HeadCntTable1 & ".DatePrintSeikyusho & '')='') AND "
        WW_Sql_Wh &= "(" & WW_HeadCntTable1 & ".BillKubun='2')) OR "
        '単独請求：対象年月で発行済
        WW_Sql_Wh &= "((TRIM(" & WW_HeadCntTable1 & ".DatePrintSeikyusho & '')<>'') AND "
        WW_Sql_Wh &= "(" & WW_HeadCntTable1 & ".BillKubun='2') AND "
        ' CInt of the target year and month throws before the query runs if either value is not
        ' numeric.
        WW_Sql_Wh &= "(" & WW_HeadCntTable1 & ".BillYear=" & CInt(InStrTargetYYYY) & ") AND "
        WW_Sql_Wh &= "(" & WW_HeadCntTable1 & ".BillMonth=" & CInt(InStrTargetMM) & ")) OR "
        '一括請求（子）：未発行
        WW_Sql_Wh &= "((TRIM(" & WW_HeadCntTable1 & ".DatePrintSeikyusho & '') ='') AND "
        WW_Sql_Wh &= "(" & WW_HeadCntTable1 & ".BillKubun='3') AND "
        WW_Sql_Wh &= "(" & WW_HeadCntTable1 & ".YobiNum1=2)) OR "
        '一括請求（子）：対象年月で発行済
        WW_Sql_Wh &= "((TRIM(" & WW_HeadCntTable1 & ".DatePrintSeikyusho & '')<>'') AND "
        WW_Sql_Wh &= "(" & WW_HeadCntTable1 & ".BillKubun='3') AND "
        WW_Sql_Wh &= "(" & WW_HeadCntTable1 & ".YobiNum1=2) AND "
        WW_Sql_Wh &= "(" & WW_HeadCntTable1 & ".BillYear=" & CInt(InStrTargetYYYY) & ") AND "
        WW_Sql_Wh &= "(" & WW_HeadCntTable1 & ".BillMonth=" & CInt(InStrTargetMM) & "))"

        WW_Sql_Wh &= ")"
        WW_Sql_Wh &= ")"

        ' Sorting by the same bill-to expression keeps all slips of one bill-to consecutive, which
        ' the grouping and paging below rely on. Within a bill-to, rows follow sale date and then
        ' slip number.
        WW_Sql_OrderBy = " ORDER BY IIf(" & WW_HeadCntTable1 & ".BillKubun='2'," & WW_HeadCntTable1 & ".CustomerCd,TblMfCustomer.CustomerCd), " & _
                         WW_HeadCntTable1 & ".DateSaled ," & WW_HeadCntTable1 & ".OrderNo; "

        WW_Sql &= WW_Sql_Frm & WW_Sql_Wh & WW_Sql_OrderBy

        'SQL実行
        WW_Command = New OleDbCommand(WW_Sql, PubCnDat)

        '参照(Read)
        WW_Reader = WW_Command.ExecuteReader()

        ' Header arrays start with a single empty slot at index 0, so real bill-tos occupy 1..N.
        ' This lets P_SearchBillCodeIndex use 0 for a code not seen yet.
        WW_ReccntMax = 0

        ReDim WW_BillCdIndex(WW_ReccntMax)
        ReDim WW_BillTopRight1(WW_ReccntMax)
        ReDim WW_BillTopRight2(WW_ReccntMax)
        ReDim WW_CustomerCd(WW_ReccntMax)
        ReDim WW_CutomerName(WW_ReccntMax)
        ReDim WW_CustomerKana(WW_ReccntMax)
        ReDim WW_CustomerGroupName(WW_ReccntMax)
        ReDim WW_CustomerStaffName(WW_ReccntMax)
        ReDim WW_CutomerCityCd(WW_ReccntMax)
        ReDim WW_CutomerPostNo(WW_ReccntMax)
        ReDim WW_CutomerAddress1(WW_ReccntMax)
        ReDim WW_CutomerAddress2(WW_ReccntMax)
        ReDim WW_CutomerAddress3(WW_ReccntMax)
        ReDim WW_CutomerTelNoView(WW_ReccntMax)
        ReDim WW_Notes(WW_ReccntMax)
        ReDim WW_StaffName(WW_ReccntMax)
        ReDim WW_StaffCd(WW_ReccntMax)
        ReDim WW_HanbaiKbnNm(WW_ReccntMax)
        ReDim WW_BillCd(WW_ReccntMax)
        ReDim WW_YobiMemo0(WW_ReccntMax)
        ReDim WW_YobiMemo1(WW_ReccntMax)
        ReDim WW_ShohizeiMoney(WW_ReccntMax)
        ReDim WW_YobiMemo2(WW_ReccntMax)
        ReDim WW_YobiMemo3(WW_ReccntMax)
        ReDim WW_YobiMemo4(WW_ReccntMax)
        ReDim WW_YobiMemo5(WW_ReccntMax)
        ReDim WW_YobiMemo6(WW_ReccntMax)
        ReDim WW_YobiMemo7(WW_ReccntMax)
        ReDim WW_YobiMemo8(WW_ReccntMax)
        ReDim WW_YobiMemo9(WW_ReccntMax)
        ReDim WW_ZenkaiSeikyu(WW_ReccntMax)
        ReDim WW_ZenkaiNyukin(WW_ReccntMax)
        ReDim WW_ZenkaiZan(WW_ReccntMax)
        ReDim WW_ZenkaiUri(WW_ReccntMax)
        ReDim WW_Seikyu(WW_ReccntMax)
        ReDim WW_ArrayProcMemCnt(WW_ReccntMax)

        ' Detail arrays likewise start with an unused slot 0, and the first slip becomes row 1.
        WW_CntTmp2 = 0

        ReDim WW_ArrayMemberMem(WW_CntTmp2)
        ReDim WW_MemberRowIndex(WW_CntTmp2)
        ReDim WW_BlcNoSub(WW_CntTmp2)
        ReDim WW_OrderNo(WW_CntTmp2)
        ReDim WW_Grp1(WW_CntTmp2)
        ReDim WW_Grp2(WW_CntTmp2)
        ReDim WW_Grp3(WW_CntTmp2)
        ReDim WW_Grp4(WW_CntTmp2)
        ReDim WW_Hinmei(WW_CntTmp2)
        ReDim WW_Price(WW_CntTmp2)
        ReDim WW_Suryo(WW_CntTmp2)
        ReDim WW_Unit(WW_CntTmp2)
        ReDim WW_BuhinMoney(WW_CntTmp2)
        ReDim WW_GijutsuMoney(WW_CntTmp2)
        ReDim WW_ShohiyoMoney(WW_CntTmp2)
        ReDim WW_Tax(WW_CntTmp2)
        ReDim WW_KazeiMoney(WW_CntTmp2)
        ReDim WW_Nebiki(WW_CntTmp2)
        ReDim WW_HikazeiMoney(WW_CntTmp2)
        ReDim WW_KazeiTax(WW_CntTmp2)
        ReDim WW_ZeikomiKbnName(WW_CntTmp2)
        ReDim WW_TaxRitsu(WW_CntTmp2)
        ReDim WW_SeikyuMem(WW_CntTmp2)
        ReDim WW_NyukinMem(WW_CntTmp2)
        ReDim WW_DateSaled(WW_CntTmp2)

        WW_Hantei1 = 0

        WW_OrderCnt = 0

        ' The three output arrays are reset to one empty element each. Callers find entries from
        ' index 1, and an upper bound of 0 means there are none.
        ReDim OutStrOrderTableIndex(WW_OrderCnt)

        WW_NyukinAddCnt = 0

        ReDim OutStrNyukinAddTableIndex(WW_NyukinAddCnt)

        WW_NyukinDelCnt = 0

        ReDim OutStrNyukinDelTableIndex(WW_NyukinDelCnt)

        ' Each reader row is one slip. A new bill-to first gets a header block, then every slip
        ' adds its detail rows.
        Do While WW_Reader.Read

            If WW_Reader.HasRows Then

                ' Finds the position of this slip's BILL_CD among the codes already stored in
                ' WW_BillCdIndex. A result of 0 means this is the first slip of that bill-to.
                WW_HitBillCdIndex = P_SearchBillCodeIndex(WW_BillCdIndex, WW_Reader.Item("BILL_CD").ToString)

                ' Header values come from the first slip of the bill-to in sort order, the one
                ' with the earliest sale date. Later slips of the same bill-to only add detail
                ' rows and totals.
                If WW_HitBillCdIndex = 0 Then

                    'ヘッダ情報（請求先）の追加
                    WW_ReccntMax = WW_ReccntMax + 1

                    ' All header arrays are grown together, so one index addresses the same
                    ' bill-to in each of them.
                    ReDim Preserve WW_BillCdIndex(WW_ReccntMax)
                    ReDim Preserve WW_BillTopRight1(WW_ReccntMax)
                    ReDim Preserve WW_BillTopRight2(WW_ReccntMax)
                    ReDim Preserve WW_CustomerCd(WW_ReccntMax)
                    ReDim Preserve WW_CutomerName(WW_ReccntMax)
                    ReDim Preserve WW_CustomerKana(WW_ReccntMax)
                    ReDim Preserve WW_CustomerGroupName(WW_ReccntMax)
                    ReDim Preserve WW_CustomerStaffName(WW_ReccntMax)
                    ReDim Preserve WW_CutomerCityCd(WW_ReccntMax)
                    ReDim Preserve WW_CutomerPostNo(WW_ReccntMax)
                    ReDim Preserve WW_CutomerAddress1(WW_ReccntMax)
                    ReDim Preserve WW_CutomerAddress2(WW_ReccntMax)
                    ReDim Preserve WW_CutomerAddress3(WW_ReccntMax)
                    ReDim Preserve WW_CutomerTelNoView(WW_ReccntMax)
                    ReDim Preserve WW_Notes(WW_ReccntMax)
                    ReDim Preserve WW_StaffName(WW_ReccntMax)
                    ReDim Preserve WW_StaffCd(WW_ReccntMax)
                    ReDim Preserve WW_HanbaiKbnNm(WW_ReccntMax)
                    ReDim Preserve WW_BillCd(WW_ReccntMax)
                    ReDim Preserve WW_YobiMemo0(WW_ReccntMax)
                    ReDim Preserve WW_YobiMemo1(WW_ReccntMax)
                    ReDim Preserve WW_ShohizeiMoney(WW_ReccntMax)
                    ReDim Preserve WW_YobiMemo2(WW_ReccntMax)
                    ReDim Preserve WW_YobiMemo3(WW_ReccntMax)
                    ReDim Preserve WW_YobiMemo4(WW_ReccntMax)
                    ReDim Preserve WW_YobiMemo5(WW_ReccntMax)
                    ReDim Preserve WW_YobiMemo6(WW_ReccntMax)
                    ReDim Preserve WW_YobiMemo7(WW_ReccntMax)
                    ReDim Preserve WW_YobiMemo8(WW_ReccntMax)
                    ReDim Preserve WW_YobiMemo9(WW_ReccntMax)
                    ReDim Preserve WW_ZenkaiSeikyu(WW_ReccntMax)
                    ReDim Preserve WW_ZenkaiNyukin(WW_ReccntMax)
                    ReDim Preserve WW_ZenkaiZan(WW_ReccntMax)
                    ReDim Preserve WW_ZenkaiUri(WW_ReccntMax)
                    ReDim Preserve WW_Seikyu(WW_ReccntMax)
                    ReDim Preserve WW_ArrayProcMemCnt(WW_ReccntMax)

                    WW_BillCdIndex(WW_ReccntMax) = WW_Reader.Item("BILL_CD").ToString
                    WW_BillCd(WW_ReccntMax) = WW_Reader.Item("BILL_CD").ToString

                    WW_YobiMemo1(WW_ReccntMax) = WW_ZeiKbnLabel

                    WW_GENGO = ""
                    ' WW_GENGO is cleared before the call, so a value left by the previous bill-to
                    ' is not reused if the call does not set it. Afterwards it is copied into
                    ' YobiMemo0. WW_BillTopRight2 of the new slot is passed for the second title
                    ' line.
                    WW_BillTopRight1(WW_ReccntMax) = P_TopRightMake(InIntDateMode,
                                                                   WW_BillCd(WW_ReccntMax),
                                                                   InStrTargetYYYY,
                                                                   InStrTargetMM,
                                                                   "",
                                                                   InIntTypeMode,
                                                                   "",
                                                                   WW_GENGO,
                                                                   WW_BillTopRight2(WW_ReccntMax))
                    WW_YobiMemo0(WW_ReccntMax) = WW_GENGO

                    ' Appending a space before Trim turns a null field into an empty string. An
                    ' empty or non-numeric customer code is stored as 0.
                    If IsNumeric(Trim(WW_Reader.Item("CustomerCd").ToString & Space(1))) Then
                        WW_CustomerCd(WW_ReccntMax) = CInt(Trim(WW_Reader.Item("CustomerCd").ToString & Space(1)))
                    Else
                        WW_CustomerCd(WW_ReccntMax) = 0
                    End If

                    ' For any billing kind other than '3', name and address come from the slip's
                    ' own columns. For bulk billing they come from the customer master through
                    ' P_GetTransCustomer, a tab-separated record read by position. If that record
                    ' is empty or has eleven or fewer fields, the blanks set in this branch
                    ' remain.
                    If WW_Reader.Item("BillKubun").ToString <> "3" Then

                        WW_CutomerName(WW_ReccntMax) = Trim(WW_Reader.Item("CutomerName").ToString & Space(1))

                        WW_CustomerGroupName(WW_ReccntMax) = Trim(WW_Reader.Item("CustomerGroupName").ToString & Space(1))
                        WW_CustomerStaffName(WW_ReccntMax) = Trim(WW_Reader.Item("CustomerStaffName").ToString & Space(1))

                        WW_KbnCustomerSave = Trim(WW_Reader.Item("KbnCustomer").ToString & Space(1))

                        WW_CustomerKana(WW_ReccntMax) = Trim(WW_Reader.Item("CustomerKana").ToString & Space(1))

                        WW_CutomerCityCd(WW_ReccntMax) = Trim(WW_Reader.Item("CutomerCityCd").ToString & Space(1))
                        WW_CutomerPostNo(WW_ReccntMax) = Trim(WW_Reader.Item("CutomerPostNo").ToString & Space(1))

                        WW_CutomerPrefName = Trim(WW_Reader.Item("CutomerPrefName").ToString & Space(1))
                        WW_CutomerCityName = Trim(WW_Reader.Item("CutomerCityName").ToString & Space(1))
                        WW_CutomerChoikiName = Trim(WW_Reader.Item("CutomerChoikiName").ToString & Space(1))
                        WW_CutomerBanchi = Trim(WW_Reader.Item("CutomerBanchi").ToString & Space(1))
                        WW_CutomerBuillName = Trim(WW_Reader.Item("CutomerBuillName").ToString & Space(1))

                        WW_CutomerRoomNo = Trim(WW_Reader.Item("CutomerRoomNo").ToString & Space(1))

                    Else

                        WW_CutomerName(WW_ReccntMax) = ""
                        WW_CustomerGroupName(WW_ReccntMax) = ""
                        WW_CustomerStaffName(WW_ReccntMax) = ""
                        WW_KbnCustomerSave = ""

                        WW_CustomerKana(WW_ReccntMax) = ""

                        ' The city code is written unquoted as a number into the main row, so it
                        ' defaults to "0" rather than an empty string.
                        WW_CutomerCityCd(WW_ReccntMax) = "0"
                        WW_CutomerPostNo(WW_ReccntMax) = ""

                        WW_CutomerPrefName = ""
                        WW_CutomerCityName = ""
                        WW_CutomerChoikiName = ""
                        WW_CutomerBanchi = ""
                        WW_CutomerBuillName = ""
                        WW_CutomerRoomNo = ""

                        '一括請求は得意先マスタから取得
                        WW_StrWork = P_GetTransCustomer(WW_BillCd(WW_ReccntMax), 2)

                        If WW_StrWork <> "" Then
                            WW_Array = WW_StrWork.Split(CChar(vbTab))

                            If UBound(WW_Array) > 10 Then
                                WW_CutomerName(WW_ReccntMax) = WW_Array(0) & ""
                                WW_CustomerGroupName(WW_ReccntMax) = WW_Array(2) & ""
                                WW_CustomerStaffName(WW_ReccntMax) = WW_Array(3) & ""
                                WW_KbnCustomerSave = WW_Array(18) & ""

                                WW_CustomerKana(WW_ReccntMax) = WW_Array(1) & ""

                                WW_CutomerCityCd(WW_ReccntMax) = WW_Array(5) & ""
                                WW_CutomerPostNo(WW_ReccntMax) = WW_Array(6) & ""
                                WW_CutomerPrefName = WW_Array(16) & ""
                                WW_CutomerCityName = WW_Array(17) & ""
                                WW_CutomerChoikiName = WW_Array(7) & ""
                                WW_CutomerBanchi = WW_Array(8) & ""
                                WW_CutomerBuillName = WW_Array(9) & ""
                                WW_CutomerRoomNo = WW_Array(10) & ""
                            End If
                        End If
                    End If

                    ' The same numeric rule applies to codes from either source: anything
                    ' non-numeric, including an empty string, becomes "0".
                    If Not IsNumeric(WW_CutomerCityCd(WW_ReccntMax)) Then
                        WW_CutomerCityCd(WW_ReccntMax) = "0"
                    End If

                    ' Honorifics depend on which name parts are present. With no department and no
                    ' person, the company name gets " 御中", or " 様" when KbnCustomer is "1". With a
                    ' department but no person, the department gets " 御中" and the name stays
                    ' plain. With a person, only the person gets " 様". Example: name A, department
                    ' B and no person gives "A" and "B 御中".
                    If Trim(WW_CustomerGroupName(WW_ReccntMax) & Space(1)) = "" Then

                        If Trim(WW_CustomerStaffName(WW_ReccntMax) & Space(1)) = "" Then
                            If WW_KbnCustomerSave <> "1" Then
                                WW_CutomerName(WW_ReccntMax) = Trim(WW_CutomerName(WW_ReccntMax) & Space(1)) & " 御中"
                            Else
                                WW_CutomerName(WW_ReccntMax) = Trim(WW_CutomerName(WW_ReccntMax) & Space(1)) & " 様"
                            End If
                        Else
                            WW_CutomerName(WW_ReccntMax) = Trim(WW_CutomerName(WW_ReccntMax) & Space(1))
                        End If
                    Else
                        WW_CutomerName(WW_ReccntMax) = Trim(WW_CutomerName(WW_ReccntMax) & Space(1))
                    End If

                    If Trim(WW_CustomerGroupName(WW_ReccntMax) & Space(1)) <> "" Then

                        If Trim(WW_CustomerStaffName(WW_ReccntMax) & Space(1)) = "" Then
                            WW_CustomerGroupName(WW_ReccntMax) = Trim(WW_CustomerGroupName(WW_ReccntMax) & Space(1)) & " 御中"
                        Else
                            WW_CustomerGroupName(WW_ReccntMax) = Trim(WW_CustomerGroupName(WW_ReccntMax) & Space(1))
                        End If
                    Else
                        WW_CustomerGroupName(WW_ReccntMax) = ""
                    End If

                    If Trim(WW_CustomerStaffName(WW_ReccntMax) & Space(1)) <> "" Then
                        WW_CustomerStaffName(WW_ReccntMax) = Trim(WW_CustomerStaffName(WW_ReccntMax) & Space(1)) & " 様"
                    End If

                    WW_CutomerPostNo(WW_ReccntMax) = "〒" & P_GetPostNoFormat(WW_CutomerPostNo(WW_ReccntMax))

                    WW_StrWork = Trim(WW_CutomerPrefName & Space(1)) & Trim(WW_CutomerCityName & Space(1)) & Trim(WW_CutomerChoikiName & Space(1)) & Trim(WW_CutomerBanchi & Space(1))

                    If WW_StrWork.Length <= 24 Then

                        WW_CutomerAddress1(WW_ReccntMax) = WW_StrWork

                        WW_CutomerAddress2(WW_ReccntMax) = Trim(WW_CutomerBuillName & Space(1)) & Trim(WW_CutomerRoomNo & Space(1))

                        WW_CutomerAddress3(WW_ReccntMax) = ""

                    Else

                        WW_StrWork = Trim(WW_CutomerPrefName & Space(1)) & Trim(WW_CutomerCityName & Space(1)) & Trim(WW_CutomerChoikiName & Space(1))

                        If WW_StrWork.Length <= 24 Then

                            WW_CutomerAddress1(WW_ReccntMax) = WW_StrWork

                            WW_CutomerAddress2(WW_ReccntMax) = P_GetStringRight(StrConv(Space(24), VbStrConv.Wide) & Trim(WW_CutomerBanchi & Space(1)), 23)

                            WW_CutomerAddress3(WW_ReccntMax) = Trim(WW_CutomerBuillName & Space(1)) & Trim(WW_CutomerRoomNo & Space(1))

                        Else
                            WW_CutomerAddress1(WW_ReccntMax) = Trim(WW_CutomerPrefName & Space(1)) & Trim(WW_CutomerCityName & Space(1))

                            WW_CutomerAddress2(WW_ReccntMax) = Trim(WW_CutomerChoikiName & Space(1)) & Trim(WW_CutomerBanchi & Space(1))
                            WW_CutomerAddress3(WW_ReccntMax) = Trim(WW_CutomerBuillName & Space(1)) & Trim(WW_CutomerRoomNo & Space(1))

                        End If

                    End If

                    ' Notes is taken as-is from the first slip. The staff name and code are forced
                    ' to blank and 0 whatever the slip holds.
                    WW_Notes(WW_ReccntMax) = WW_Reader.Item("Notes").ToString

                    WW_StaffName(WW_ReccntMax) = ""
                    WW_StaffCd(WW_ReccntMax) = 0

                    WW_HanbaiKbnNm(WW_ReccntMax) = P_TransComboConst_HanbaiKbn(WW_Reader.Item("HanbaiKbn").ToString) & ""

                    '前回ご請求額
                    WW_ZenkaiSeikyu(WW_ReccntMax) = CDbl(P_GetTransDtUrikakeDataKonKaiSeikyuKin(WW_BillCd(WW_ReccntMax)))

                    ' These four arrays are reset before each bill-to, so the deposit call reports
                    ' entries for this bill-to only. The call returns the deposit total and fills
                    ' the arrays from index 1.
                    ReDim WW_Array_HidukeZenkai(0)
                    ReDim WW_Array_PageZenkai(0)
                    ReDim WW_Array_HidukeGen(0)
                    ReDim WW_Array_PageGen(0)

                    '入金額
                    WW_ZenkaiNyukin(WW_ReccntMax) = P_GetTransDtUrikakeNyukinSumOutIndex(WW_BillCd(WW_ReccntMax),
                                                                                      InStrTargetYYYY,
                                                                                      InStrTargetMM,
                                                                                      InStrNyukinYYYYMMDD,
                                                                                      WW_Array_HidukeZenkai,
                                                                                      WW_Array_PageZenkai,
                                                                                      WW_Array_HidukeGen,
                                                                                      WW_Array_PageGen)

                    ' Each entry is appended to the add list as the bill-to code followed by the
                    ' matching elements of the two arrays, joined by tabs. The delete list below
                    ' uses the same format with its own pair of arrays. Both counters run across
                    ' all bill-tos, so entries accumulate in bill-to order.
                    If UBound(WW_Array_HidukeZenkai) > 0 Then

                        For WW_Cnt = 1 To UBound(WW_Array_HidukeZenkai)
                            WW_NyukinAddCnt = WW_NyukinAddCnt + 1
                            ReDim Preserve OutStrNyukinAddTableIndex(WW_NyukinAddCnt)
                            OutStrNyukinAddTableIndex(WW_NyukinAddCnt) = WW_BillCd(WW_ReccntMax) & vbTab & WW_Array_HidukeZenkai(WW_Cnt) & vbTab & WW_Array_PageZenkai(WW_Cnt)
                        Next
                    End If

                    If UBound(WW_Array_HidukeGen) > 0 Then

                        For WW_Cnt = 1 To UBound(WW_Array_HidukeGen)
                            WW_NyukinDelCnt = WW_NyukinDelCnt + 1
                            ReDim Preserve OutStrNyukinDelTableIndex(WW_NyukinDelCnt)
                            OutStrNyukinDelTableIndex(WW_NyukinDelCnt) = WW_BillCd(WW_ReccntMax) & vbTab & WW_Array_HidukeGen(WW_Cnt) & vbTab & WW_Array_PageGen(WW_Cnt)
                        Next
                    End If

                    '繰越残高
                    WW_ZenkaiZan(WW_ReccntMax) = WW_ZenkaiSeikyu(WW_ReccntMax) - WW_ZenkaiNyukin(WW_ReccntMax)

                    ' The running totals start at zero and grow once per slip in the wrapping loop
                    ' below.
                    WW_ZenkaiUri(WW_ReccntMax) = 0
                    WW_Seikyu(WW_ReccntMax) = 0
                    WW_ShohizeiMoney(WW_ReccntMax) = 0

                    ' Points at the header the current slip belongs to, whether that header was
                    ' just created or found by the search.
                    WW_HitBillCdIndex = WW_ReccntMax
                End If

                '明細（伝票）の追加
                WW_CntTmp2 = WW_CntTmp2 + 1

                ' Creates the slip's first detail row, which holds the slip's amounts and the
                ' first piece of its heading text. All detail arrays are grown together.
                ReDim Preserve WW_ArrayMemberMem(WW_CntTmp2)
                ReDim Preserve WW_MemberRowIndex(WW_CntTmp2)
                ReDim Preserve WW_BlcNoSub(WW_CntTmp2)
                ReDim Preserve WW_OrderNo(WW_CntTmp2)
                ReDim Preserve WW_Grp1(WW_CntTmp2)
                ReDim Preserve WW_Grp2(WW_CntTmp2)
                ReDim Preserve WW_Grp3(WW_CntTmp2)
                ReDim Preserve WW_Grp4(WW_CntTmp2)
                ReDim Preserve WW_Hinmei(WW_CntTmp2)
                ReDim Preserve WW_Price(WW_CntTmp2)
                ReDim Preserve WW_Suryo(WW_CntTmp2)
                ReDim Preserve WW_Unit(WW_CntTmp2)
                ReDim Preserve WW_BuhinMoney(WW_CntTmp2)
                ReDim Preserve WW_GijutsuMoney(WW_CntTmp2)
                ReDim Preserve WW_ShohiyoMoney(WW_CntTmp2)
                ReDim Preserve WW_Tax(WW_CntTmp2)
                ReDim Preserve WW_KazeiMoney(WW_CntTmp2)
                ReDim Preserve WW_Nebiki(WW_CntTmp2)
                ReDim Preserve WW_HikazeiMoney(WW_CntTmp2)
                ReDim Preserve WW_KazeiTax(WW_CntTmp2)
                ReDim Preserve WW_ZeikomiKbnName(WW_CntTmp2)
                ReDim Preserve WW_TaxRitsu(WW_CntTmp2)
                ReDim Preserve WW_SeikyuMem(WW_CntTmp2)
                ReDim Preserve WW_NyukinMem(WW_CntTmp2)
                ReDim Preserve WW_DateSaled(WW_CntTmp2)

                WW_ArrayMemberMem(WW_CntTmp2) = WW_Reader.Item("BILL_CD").ToString
                ' Slip numbers must be numeric for CInt. OutStrOrderTableIndex receives each slip
                ' number once, in query order, however many rows the slip later produces.
                WW_OrderNo(WW_CntTmp2) = CInt(WW_Reader.Item("OrderNo").ToString)

                WW_OrderCnt = WW_OrderCnt + 1
                ReDim Preserve OutStrOrderTableIndex(WW_OrderCnt)
                OutStrOrderTableIndex(WW_OrderCnt) = WW_Reader.Item("OrderNo").ToString

                WW_DateSaled(WW_CntTmp2) = WW_Reader.Item("DateSaled").ToString
                WW_MemberRowIndex(WW_CntTmp2) = WW_CntTmp2
                ' BlcNoSub is 1 on every row this function writes.
                WW_BlcNoSub(WW_CntTmp2) = 1

                ' The slip amount is other charges (TotalSonota) plus the non-taxable part
                ' (TotalZeiHoken) plus TotalNebiki. TotalNebiki is added, not subtracted.
                WW_KazeiMoney(WW_CntTmp2) = CDbl(WW_Reader.Item("TotalSonota").ToString)
                WW_HikazeiMoney(WW_CntTmp2) = CDbl(WW_Reader.Item("TotalZeiHoken").ToString)
                WW_Nebiki(WW_CntTmp2) = CDbl(WW_Reader.Item("TotalNebiki").ToString)
                WW_TaxRitsu(WW_CntTmp2) = CDbl(WW_Reader.Item("TaxRitsuMain").ToString)

                ' Four cases, by system tax mode and slip tax kind. Take other charges of 10000,
                ' nothing else, and tax of 1000. Exclusive system with exclusive slip: amount
                ' 10000, tax 1000 kept separate. Exclusive system with inclusive slip: 10000 −
                ' 1000 = 9000. Inclusive system with exclusive slip: 10000 + 1000 = 11000.
                ' Inclusive system with inclusive slip: 10000 unchanged. The tax is always
                ' TotalTaxGaku, and both values are copied to the per-slip totals.
                If WW_ZeiKbn = 0 Then

                    If WW_Reader.Item("TaxKbn").ToString = "0" Then '0:外税の場合
                        WW_SeikyuMem(WW_CntTmp2) = WW_KazeiMoney(WW_CntTmp2) + WW_HikazeiMoney(WW_CntTmp2) + WW_Nebiki(WW_CntTmp2)
                        WW_OrderTotalGaku = WW_SeikyuMem(WW_CntTmp2)

                        WW_KazeiTax(WW_CntTmp2) = CDbl(WW_Reader.Item("TotalTaxGaku").ToString)
                        WW_TotalTaxGaku = WW_KazeiTax(WW_CntTmp2)

                        WW_ZeikomiKbnName(WW_CntTmp2) = "外税"
                    Else
                        WW_SeikyuMem(WW_CntTmp2) = WW_KazeiMoney(WW_CntTmp2) + WW_HikazeiMoney(WW_CntTmp2) + WW_Nebiki(WW_CntTmp2) - CDbl(WW_Reader.Item("TotalTaxGaku").ToString)
                        WW_OrderTotalGaku = WW_SeikyuMem(WW_CntTmp2)

                        WW_KazeiTax(WW_CntTmp2) = CDbl(WW_Reader.Item("TotalTaxGaku").ToString)
                        WW_TotalTaxGaku = WW_KazeiTax(WW_CntTmp2)

                        WW_ZeikomiKbnName(WW_CntTmp2) = "内税"
                    End If

                Else

                    If WW_Reader.Item("TaxKbn").ToString = "0" Then '0:外税の場合　加算
                        WW_SeikyuMem(WW_CntTmp2) = WW_KazeiMoney(WW_CntTmp2) + WW_HikazeiMoney(WW_CntTmp2) + WW_Nebiki(WW_CntTmp2) + CDbl(WW_Reader.Item("TotalTaxGaku").ToString)
                        WW_OrderTotalGaku = WW_SeikyuMem(WW_CntTmp2)

                        WW_KazeiTax(WW_CntTmp2) = CDbl(WW_Reader.Item("TotalTaxGaku").ToString)
                        WW_TotalTaxGaku = WW_KazeiTax(WW_CntTmp2)

                        WW_ZeikomiKbnName(WW_CntTmp2) = "外税"
                    Else     '内税の場合金額変更なし
                        WW_SeikyuMem(WW_CntTmp2) = WW_KazeiMoney(WW_CntTmp2) + WW_HikazeiMoney(WW_CntTmp2) + WW_Nebiki(WW_CntTmp2)
                        WW_OrderTotalGaku = WW_SeikyuMem(WW_CntTmp2)

                        WW_KazeiTax(WW_CntTmp2) = CDbl(WW_Reader.Item("TotalTaxGaku").ToString)
                        WW_TotalTaxGaku = WW_KazeiTax(WW_CntTmp2)

                        WW_ZeikomiKbnName(WW_CntTmp2) = "内税"

                    End If

                End If

                ' For member types 1 and 3, each slip prints as one priced row: quantity 1, unit
                ' 式, and a price equal to the slip amount formatted with "#,###". Other types
                ' leave these fields blank, because the slip's item lines carry their own prices.
                If InIntMemberType = 1 Or InIntMemberType = 3 Then
                    WW_Price(WW_CntTmp2) = P_NumFormatVB(WW_SeikyuMem(WW_CntTmp2), "#,###")
                    WW_Suryo(WW_CntTmp2) = "1"
                    WW_Unit(WW_CntTmp2) = "式"
                Else
                    WW_Price(WW_CntTmp2) = ""
                    WW_Suryo(WW_CntTmp2) = ""
                    WW_Unit(WW_CntTmp2) = ""
                End If

                WW_Tax(WW_CntTmp2) = ""

                ' The memo buffers are reset for every slip, so a previous slip's item lines are
                ' never reused.
                WW_MemCnt = 0
                ReDim WW_MemoString(WW_MemCnt)
                ReDim WW_MemPrice(WW_MemCnt)
                ReDim WW_MemSuryo(WW_MemCnt)
                ReDim WW_MemUnit(WW_MemCnt)
                ReDim WW_MemSeikyu(WW_MemCnt)
                ReDim WW_MemTax(WW_MemCnt)

                If InIntMemberType = 1 Or InIntMemberType = 3 Then
                    ' In the summary modes the heading is "[date][No.slip]". Mode 1 also appends
                    ' the slip's HeadString, or the text from P_GetTransDtOrderMemHeadString when
                    ' HeadString is blank. Mode 3 stops at date and number.
                    WW_MemoString(WW_MemCnt) = "[" & P_DateFormat2(WW_DateSaled(WW_CntTmp2), 1) & "][No." & WW_OrderNo(WW_CntTmp2) & "]"

                    If InIntMemberType = 1 Then
                        'ヘッダー文
                        If Trim(WW_Reader.Item("HeadString").ToString & Space(1)) <> "" Then
                            WW_MemoString(WW_MemCnt) = WW_MemoString(WW_MemCnt) & Trim(WW_Reader.Item("HeadString").ToString & Space(1))
                        Else
                            WW_MemoString(WW_MemCnt) = WW_MemoString(WW_MemCnt) & P_GetTransDtOrderMemHeadString(WW_OrderNo(WW_CntTmp2))
                        End If
                    End If
                Else
                    '伝票の明細を取得
                    WW_Cnt2 = P_GetFullMemberForIkkatsu(WW_OrderNo(WW_CntTmp2).ToString, WW_ZeiKbn, CInt(WW_Reader.Item("TaxKbn").ToString), CDbl(WW_Reader.Item("TaxRitsuMain").ToString), CInt(WW_Reader.Item("TaxHasuShori").ToString), WW_SeikyuMem(WW_CntTmp2), WW_MemoString, WW_MemPrice, WW_MemSuryo, WW_MemUnit, WW_MemSeikyu, WW_MemTax)

                    WW_MemoString(0) = "[" & P_DateFormat2(WW_DateSaled(WW_CntTmp2), 1) & "]" & Space(3) & "[No." & WW_OrderNo(WW_CntTmp2) & "]" & Space(3) & "[合計：" & P_NumFormatVB(WW_SeikyuMem(WW_CntTmp2).ToString, "#,##0") & "円]" & Space(3) & "※　以下明細　※"

                    ' The heading row's amount is zeroed because the item rows carry the amounts.
                    ' The slip total was already kept in WW_OrderTotalGaku, so the bill-to totals
                    ' are unaffected.
                    WW_SeikyuMem(WW_CntTmp2) = 0
                End If

                '明細メモを印字幅で行に分割
                For WW_MemCnt = 0 To UBound(WW_MemoString)

                    ' Each memo entry is split on carriage returns. Any leftover CR or LF, such as
                    ' the LF of a CRLF pair, is removed from every piece before it is measured.
                    WW_MemoLines = (WW_MemoString(WW_MemCnt) & "").Split(CChar(vbCr))

                    For WW_Line = 0 To UBound(WW_MemoLines)
                        WW_MemoLines(WW_Line) = WW_MemoLines(WW_Line).Replace(vbCr, "")
                        WW_MemoLines(WW_Line) = WW_MemoLines(WW_Line).Replace(vbLf, "")
                    Next

                    For WW_Line = 0 To UBound(WW_MemoLines)

                        WW_FromPos = 0
                        WW_CutLen = WW_MemoLines(WW_Line).Length
                        WW_StrLen = WW_CutLen
                        WW_CutPos = 0
                        WW_BreakLinePos = 0
                        WW_SplitCount = 0
                        ReDim WW_Array(WW_SplitCount)

                        ' The first line of the first memo entry reuses the slip's existing row.
                        ' Every other line starts a new continuation row with zero amounts, blank
                        ' price and quantity, and ChrW(27) in place of a sale date.
                        If WW_Line > 0 Or WW_MemCnt > 0 Then
                            WW_CntTmp2 = WW_CntTmp2 + 1

                            ReDim Preserve WW_ArrayMemberMem(WW_CntTmp2)
                            ReDim Preserve WW_MemberRowIndex(WW_CntTmp2)
                            ReDim Preserve WW_BlcNoSub(WW_CntTmp2)
                            ReDim Preserve WW_OrderNo(WW_CntTmp2)
                            ReDim Preserve WW_Grp1(WW_CntTmp2)
                            ReDim Preserve WW_Grp2(WW_CntTmp2)
                            ReDim Preserve WW_Grp3(WW_CntTmp2)
                            ReDim Preserve WW_Grp4(WW_CntTmp2)
                            ReDim Preserve WW_Hinmei(WW_CntTmp2)
                            ReDim Preserve WW_Price(WW_CntTmp2)
                            ReDim Preserve WW_Suryo(WW_CntTmp2)
                            ReDim Preserve WW_Unit(WW_CntTmp2)
                            ReDim Preserve WW_BuhinMoney(WW_CntTmp2)
                            ReDim Preserve WW_GijutsuMoney(WW_CntTmp2)
                            ReDim Preserve WW_ShohiyoMoney(WW_CntTmp2)
                            ReDim Preserve WW_Tax(WW_CntTmp2)
                            ReDim Preserve WW_KazeiMoney(WW_CntTmp2)
                            ReDim Preserve WW_Nebiki(WW_CntTmp2)
                            ReDim Preserve WW_HikazeiMoney(WW_CntTmp2)
                            ReDim Preserve WW_KazeiTax(WW_CntTmp2)
                            ReDim Preserve WW_ZeikomiKbnName(WW_CntTmp2)
                            ReDim Preserve WW_TaxRitsu(WW_CntTmp2)
                            ReDim Preserve WW_SeikyuMem(WW_CntTmp2)
                            ReDim Preserve WW_NyukinMem(WW_CntTmp2)
                            ReDim Preserve WW_DateSaled(WW_CntTmp2)

                            WW_ArrayMemberMem(WW_CntTmp2) = WW_Reader.Item("BILL_CD").ToString
                            WW_OrderNo(WW_CntTmp2) = CInt(WW_Reader.Item("OrderNo").ToString)
                            WW_DateSaled(WW_CntTmp2) = ChrW(27)
                            WW_MemberRowIndex(WW_CntTmp2) = WW_CntTmp2
                            WW_BlcNoSub(WW_CntTmp2) = 1
                            WW_Suryo(WW_CntTmp2) = ""
                            WW_Price(WW_CntTmp2) = ""
                            WW_KazeiMoney(WW_CntTmp2) = 0
                            WW_Nebiki(WW_CntTmp2) = 0
                            WW_HikazeiMoney(WW_CntTmp2) = 0
                            WW_KazeiTax(WW_CntTmp2) = 0
                            WW_TaxRitsu(WW_CntTmp2) = 0
                            WW_SeikyuMem(WW_CntTmp2) = 0
                        End If

                        ' Fitting loop. The candidate piece runs from WW_FromPos for WW_CutLen
                        ' characters. If it is too wide, a length above 60 drops straight to 60;
                        ' otherwise it shrinks by one. Example: for a 100-character line where 45
                        ' characters fit, it tries 100, 60, 59 … 45, stores that piece, then
                        ' restarts at position 45 with the 55 characters left. An empty line has
                        ' length 0 and ends the loop as soon as it fits, because 0 ≥ 0.
                        pblnEnd = False
                        pblnBrk = False

                        Do While Not pblnEnd
                            If WW_Line = 0 And WW_SplitCount = 0 Then
                                WW_NeedWidth = P_GetNeedPrintWidthTextVer(ObjCnStrFontNameCP8Seibi, "9", WW_MemoLines(WW_Line).Substring(WW_FromPos, WW_CutLen))
                            Else
                                WW_NeedWidth = P_GetNeedPrintWidthTextVer(ObjCnStrFontNameCP8Seibi, "9", Space(2) & WW_MemoLines(WW_Line).Substring(WW_FromPos, WW_CutLen))
                            End If

                            If WW_MeisaiMaxLine >= WW_NeedWidth Then
                                WW_Array(WW_SplitCount) = WW_MemoLines(WW_Line).Substring(WW_FromPos, WW_CutLen)

                                If WW_Line = 0 And WW_SplitCount = 0 Then
                                    WW_Array(WW_SplitCount) = WW_MemoLines(WW_Line).Substring(WW_FromPos, WW_CutLen)
                                Else
                                    WW_Array(WW_SplitCount) = Space(2) & WW_MemoLines(WW_Line).Substring(WW_FromPos, WW_CutLen)
                                End If

                                WW_CutPos = WW_CutPos + WW_CutLen

                                ' When the cut position reaches the line length, the line is
                                ' finished. Otherwise the next piece starts at the cut, tries all
                                ' remaining characters first, and gets a new slot in WW_Array.
                                If WW_CutPos >= WW_StrLen Then
                                    pblnBrk = True
                                    pblnEnd = True
                                Else
                                    WW_FromPos = WW_CutPos
                                    WW_CutLen = WW_StrLen - WW_CutPos
                                    WW_SplitCount = WW_SplitCount + 1
                                    ReDim Preserve WW_Array(WW_SplitCount)
                                End If
                            ElseIf WW_CutLen > 60 Then
                                WW_CutLen = 60
                            Else
                                WW_CutLen = WW_CutLen - 1
                            End If
                        Loop

                        ' Piece 0 goes into the row that is already current. Each later piece gets
                        ' a new continuation row with the same blank defaults.
                        For WW_Cnt = 0 To UBound(WW_Array)

                            If WW_Cnt > 0 Then
                                WW_CntTmp2 = WW_CntTmp2 + 1

                                ReDim Preserve WW_ArrayMemberMem(WW_CntTmp2)
                                ReDim Preserve WW_MemberRowIndex(WW_CntTmp2)
                                ReDim Preserve WW_BlcNoSub(WW_CntTmp2)
                                ReDim Preserve WW_OrderNo(WW_CntTmp2)
                                ReDim Preserve WW_Grp1(WW_CntTmp2)
                                ReDim Preserve WW_Grp2(WW_CntTmp2)
                                ReDim Preserve WW_Grp3(WW_CntTmp2)
                                ReDim Preserve WW_Grp4(WW_CntTmp2)
                                ReDim Preserve WW_Hinmei(WW_CntTmp2)
                                ReDim Preserve WW_Price(WW_CntTmp2)
                                ReDim Preserve WW_Suryo(WW_CntTmp2)
                                ReDim Preserve WW_Unit(WW_CntTmp2)
                                ReDim Preserve WW_BuhinMoney(WW_CntTmp2)
                                ReDim Preserve WW_GijutsuMoney(WW_CntTmp2)
                                ReDim Preserve WW_ShohiyoMoney(WW_CntTmp2)
                                ReDim Preserve WW_Tax(WW_CntTmp2)
                                ReDim Preserve WW_KazeiMoney(WW_CntTmp2)
                                ReDim Preserve WW_Nebiki(WW_CntTmp2)
                                ReDim Preserve WW_HikazeiMoney(WW_CntTmp2)
                                ReDim Preserve WW_KazeiTax(WW_CntTmp2)
                                ReDim Preserve WW_ZeikomiKbnName(WW_CntTmp2)
                                ReDim Preserve WW_TaxRitsu(WW_CntTmp2)
                                ReDim Preserve WW_SeikyuMem(WW_CntTmp2)
                                ReDim Preserve WW_NyukinMem(WW_CntTmp2)
                                ReDim Preserve WW_DateSaled(WW_CntTmp2)

                                WW_ArrayMemberMem(WW_CntTmp2) = WW_Reader.Item("BILL_CD").ToString
                                WW_OrderNo(WW_CntTmp2) = CInt(WW_Reader.Item("OrderNo").ToString)
                                WW_DateSaled(WW_CntTmp2) = ChrW(27)
                                WW_MemberRowIndex(WW_CntTmp2) = WW_CntTmp2
                                WW_BlcNoSub(WW_CntTmp2) = 1
                                WW_Suryo(WW_CntTmp2) = ""
                                WW_Price(WW_CntTmp2) = ""
                                WW_Unit(WW_CntTmp2) = ""
                                WW_KazeiMoney(WW_CntTmp2) = 0
                                WW_Nebiki(WW_CntTmp2) = 0
                                WW_HikazeiMoney(WW_CntTmp2) = 0
                                WW_KazeiTax(WW_CntTmp2) = 0
                                WW_TaxRitsu(WW_CntTmp2) = 0
                                WW_SeikyuMem(WW_CntTmp2) = 0
                            End If

                            '明細行の先頭に金額等をセット
                            If WW_MemCnt <> 0 AndAlso WW_Cnt = 0 AndAlso WW_Line = 0 Then
                                WW_Price(WW_CntTmp2) = P_NumFormatVB(WW_MemPrice(WW_MemCnt), "#,###")
                                WW_Suryo(WW_CntTmp2) = WW_MemSuryo(WW_MemCnt) & ""
                                WW_Unit(WW_CntTmp2) = WW_MemUnit(WW_MemCnt)
                                WW_Tax(WW_CntTmp2) = WW_MemTax(WW_MemCnt)
                                WW_SeikyuMem(WW_CntTmp2) = CDbl(WW_MemSeikyu(WW_MemCnt))
                                WW_DateSaled(WW_CntTmp2) = WW_Reader.Item("DateSaled").ToString
                            End If

                            ' Each piece, already indented where needed, becomes the row's
                            ' item-name text.
                            WW_Hinmei(WW_CntTmp2) = WW_Array(WW_Cnt)
                        Next

                        '請求先ごとの今回売上額・消費税・今回ご請求額
                        If WW_MemCnt = 0 And WW_Line = 0 Then
                            WW_ZenkaiUri(WW_HitBillCdIndex) = WW_ZenkaiUri(WW_HitBillCdIndex) + WW_OrderTotalGaku
                            WW_ShohizeiMoney(WW_HitBillCdIndex) = WW_ShohizeiMoney(WW_HitBillCdIndex) + WW_TotalTaxGaku
                            If WW_ZeiKbn = 0 Then
                                WW_Seikyu(WW_HitBillCdIndex) = WW_ZenkaiUri(WW_HitBillCdIndex) + WW_ShohizeiMoney(WW_HitBillCdIndex) + WW_ZenkaiZan(WW_HitBillCdIndex)
                            Else
                                WW_Seikyu(WW_HitBillCdIndex) = WW_ZenkaiUri(WW_HitBillCdIndex) + WW_ZenkaiZan(WW_HitBillCdIndex)
                            End If
                        End If
                    Next
                Next

            End If
        Loop

        ' The reader is closed before the temp-database work starts.
        WW_Reader.Close()
        WW_Command.Dispose()

        ' With no qualifying slips, nothing is inserted and the function returns 0, leaving both
        ' work tables empty.
        If WW_ReccntMax <> 0 Then

            '請求先ごとの頁数
            WW_PrintCnt = 0
            ' First page pass. WW_ReccntMax is reused as a cursor over header positions, relying
            ' on bill-tos appearing in the detail rows in the order their headers were created.
            ' When the code changes, the current row belongs to the next group, so the finished
            ' group has WW_PrintCnt − 1 rows. Example: 40 rows for A then 5 for B with 38/38 calls
            ' GetIkkatsuPageCount(40, 38, 38) for A and gets 1 for B.
            WW_ReccntMax = 1
            WW_Hantei1 = 0

            For WW_Cnt = 1 To UBound(WW_ArrayMemberMem)

                WW_PrintCnt = WW_PrintCnt + 1

                If WW_PrintCnt = 1 Then
                    WW_Hantei1 = CInt(WW_ArrayMemberMem(WW_Cnt))
                End If

                If Not (WW_Hantei1 = CDbl(WW_ArrayMemberMem(WW_Cnt))) Then
                    WW_ArrayProcMemCnt(WW_ReccntMax) = GetIkkatsuPageCount(WW_PrintCnt - 1, WW_IntMaxLine, WW_IntMaxLine2)

                    WW_Hantei1 = CInt(WW_ArrayMemberMem(WW_Cnt))
                    WW_PrintCnt = 1
                    WW_ReccntMax = WW_ReccntMax + 1

                End If

                ' The last row closes the final group with its full row count.
                If WW_Cnt >= UBound(WW_ArrayMemberMem) Then
                    WW_ArrayProcMemCnt(WW_ReccntMax) = GetIkkatsuPageCount(WW_PrintCnt, WW_IntMaxLine, WW_IntMaxLine2)
                    WW_ReccntMax = WW_ReccntMax + 1
                End If
            Next

            If WW_ReccntMax = UBound(WW_ArrayProcMemCnt) Then
                WW_ArrayProcMemCnt(WW_ReccntMax) = WW_ArrayProcMemCnt(WW_ReccntMax) + 1
            End If

            ' TEMP1 is opened only when it is not already open. If opening fails, the message is
            ' shown, ComFrmGetStringWIdth is closed, and control jumps to the end, returning 0.
            If Not PubBlnOpenModeTemp1 Then

                WW_OpenTemp1 = True
                'DB接続OPEN
                If P_JetMdbOpenTempMdb1() = False Then
                    Call S_MsgBox("データベースオープンエラー TEMP1" _
                                    & vbCrLf & PubStrTmpFullName1, "S", 1)

                    ComFrmGetStringWIdth.Close()

                    GoTo SKIP

                End If

            End If

            ' Column list of the main table. The INSERT uses positional values, so this order must
            ' match the order of values built for each bill-to below.
            W_Command91 = "INSERT INTO TmpRptHANA4WPMain"
            W_Command91 = W_Command91 & " ("

            ' The OrderNo column of the main table receives the bill-to code, not a slip number.
            W_Command91 = W_Command91 & "OrderNo, "           '請求先
            W_Command91 = W_Command91 & "TopRight1, "         'トップ件名１
            W_Command91 = W_Command91 & "TopRight2, "         'トップ件名２
            W_Command91 = W_Command91 & "CarNameCarKindNm, "  '車名
            W_Command91 = W_Command91 & "GradeType, "         'グレード

            W_Command91 = W_Command91 & "Katashiki, "         '型式
            W_Command91 = W_Command91 & "TorokuNo, "          '登録番号
            W_Command91 = W_Command91 & "ShadaiBango, "       '車台番号
            W_Command91 = W_Command91 & "SokoKyori, "         '走行距離
            W_Command91 = W_Command91 & "KatashikiRuibetsuNo, "  '型式・類別

            W_Command91 = W_Command91 & "ShonenTorokuGEEMM, "  '初年度登録年月
            W_Command91 = W_Command91 & "DateShaken, "        '車検
            W_Command91 = W_Command91 & "GendokiKatashiki, "  '原動機型式
            W_Command91 = W_Command91 & "DateToroku, "        '登録年月日

            W_Command91 = W_Command91 & "CustomerCd, "        '得意先
            W_Command91 = W_Command91 & "CutomerName, "       '得意先名
            W_Command91 = W_Command91 & "CustomerKana, "      '得意先カナ
            W_Command91 = W_Command91 & "CustomerGroupName, " '得意先部
            W_Command91 = W_Command91 & "CustomerStaffName, " '得意先担当者

            W_Command91 = W_Command91 & "CutomerCityCd, "
            W_Command91 = W_Command91 & "CutomerPostNo, "     '〒
            W_Command91 = W_Command91 & "CutomerAddress1, "   '住所１
            W_Command91 = W_Command91 & "CutomerAddress2, "   '住所２
            W_Command91 = W_Command91 & "CutomerAddress3, "   '住所３

            W_Command91 = W_Command91 & "CutomerTelNoView, "  'TEL
            W_Command91 = W_Command91 & "CodeView, "
            W_Command91 = W_Command91 & "CustomerCarId, "     '得意先車両ID
            W_Command91 = W_Command91 & "Notes, "             '摘要
            W_Command91 = W_Command91 & "StaffName, "         '営業担当

            W_Command91 = W_Command91 & "StaffCd, "           '営業担当者コード

            W_Command91 = W_Command91 & "BuhinMoneyTotal, "
            W_Command91 = W_Command91 & "GijutsuMoneyTotal, "
            W_Command91 = W_Command91 & "ShohiyoMoneyTotal, "

            W_Command91 = W_Command91 & "TaxInfo, "
            W_Command91 = W_Command91 & "KazeiTotal, "
            W_Command91 = W_Command91 & "HikazeiTotal, "
            W_Command91 = W_Command91 & "ShohizeiMoney, "
            W_Command91 = W_Command91 & "TotalMoney, "

            '振込先情報
            W_Command91 = W_Command91 & "Furikomi1, "
            W_Command91 = W_Command91 & "Furikomi2, "
            W_Command91 = W_Command91 & "Furikomi3, "
            W_Command91 = W_Command91 & "Furikomi4, "
            W_Command91 = W_Command91 & "Furikomi5, "

            '自社情報
            W_Command91 = W_Command91 & "JishaNm1, "
            W_Command91 = W_Command91 & "JishaNm2, "
            W_Command91 = W_Command91 & "JishaPostNo, "
            W_Command91 = W_Command91 & "JishaAdress1, "
            W_Command91 = W_Command91 & "JishaAdress2, "
            W_Command91 = W_Command91 & "JishaAdress3, "
            W_Command91 = W_Command91 & "JishaTelFax, "

            W_Command91 = W_Command91 & "UserNmTopInfo, "
            W_Command91 = W_Command91 & "HanbaiKbnNm, "       '販売区分名称
            W_Command91 = W_Command91 & "BillingCd, "         '請求先

            W_Command91 = W_Command91 & "YobiMemo0, "
            W_Command91 = W_Command91 & "YobiMemo1, "
            W_Command91 = W_Command91 & "YobiMemo2, "
            W_Command91 = W_Command91 & "YobiMemo3, "
            W_Command91 = W_Command91 & "YobiMemo4, "
            W_Command91 = W_Command91 & "YobiMemo5, "
            W_Command91 = W_Command91 & "YobiMemo6, "
            W_Command91 = W_Command91 & "YobiMemo7, "
            W_Command91 = W_Command91 & "YobiMemo8, "
            W_Command91 = W_Command91 & "YobiMemo9, "

            '一括請求額
            W_Command91 = W_Command91 & "IkkatsuZenkai, "
            W_Command91 = W_Command91 & "IkkatsuNyukin, "
            W_Command91 = W_Command91 & "IkkatsuZan, "
            W_Command91 = W_Command91 & "IkkatsuUri, "
            W_Command91 = W_Command91 & "IkkatsuSeikyu, "

            W_Command91 = W_Command91 & "TaxRitsu, "

            W_Command91 = W_Command91 & "TaxKbn, "

            '消費税端数処理
            W_Command91 = W_Command91 & "TaxHasuShori) "

            W_Command91 = W_Command91 & "values ("

            ' Column list of the sub table. OrderNo again holds the bill-to code, BlcNo the row
            ' number within the bill-to across pages, MfShohinIdKey the slip number, and Pages and
            ' MaxPages the page position.
            W_Command92 = "INSERT INTO TmpRptHANA4WPSub"
            W_Command92 = W_Command92 & " ("

            W_Command92 = W_Command92 & "OrderNo, "           '請求先

            W_Command92 = W_Command92 & "BlcNo, "             '行番号
            W_Command92 = W_Command92 & "BlcNoSub, "
            W_Command92 = W_Command92 & "MfShohinIdKey, "     '伝票番号

            W_Command92 = W_Command92 & "Grp1, "
            W_Command92 = W_Command92 & "Grp2, "
            W_Command92 = W_Command92 & "Grp3, "
            W_Command92 = W_Command92 & "Grp4, "
            W_Command92 = W_Command92 & "HINMEI, "

            W_Command92 = W_Command92 & "PRICE, "             '単価
            W_Command92 = W_Command92 & "Suryo, "             '数量
            W_Command92 = W_Command92 & "Unit, "              '単位

            W_Command92 = W_Command92 & "BuhinMoney, "
            W_Command92 = W_Command92 & "GijutsuMoney, "
            W_Command92 = W_Command92 & "ShohiyoMoney, "

            W_Command92 = W_Command92 & "Tax, "

            'ページカウント
            W_Command92 = W_Command92 & "Pages, "
            W_Command92 = W_Command92 & "MaxPages, "

            '一括処理
            W_Command92 = W_Command92 & "IkkatsuKazeiMoney, "
            W_Command92 = W_Command92 & "IkkatsuNebiki, "
            W_Command92 = W_Command92 & "IkkatsuHiKazeiMoney, "
            W_Command92 = W_Command92 & "IkkatsuKazeiTax, "
            W_Command92 = W_Command92 & "IkkatsuTaxKbn, "
            W_Command92 = W_Command92 & "IkkatsuTaxRitsu, "
            W_Command92 = W_Command92 & "IkkatsuSeikyuMem, "
            W_Command92 = W_Command92 & "IkkatsuNyukinMem, "
            W_Command92 = W_Command92 & "DateSaled) "         '販売日付

            W_Command92 = W_Command92 & "values ("

            ReDim WW_Command1(0)

            ' Builds one main row per bill-to, from index 1. Vehicle columns are empty strings.
            ' Numeric columns such as CustomerCd, CutomerCityCd and StaffCd are written unquoted,
            ' which is why those values were forced to numbers earlier.
            For WW_Cnt = 1 To UBound(WW_BillCdIndex)

                ReDim Preserve WW_Command1(WW_Cnt)
                WW_Command1(WW_Cnt) = WW_BillCdIndex(WW_Cnt) & ", "           '請求先
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'" & P_GetForDbSetString(WW_BillTopRight1(WW_Cnt)) & "', "
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'" & P_GetForDbSetString(WW_BillTopRight2(WW_Cnt)) & "', "

                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'', "
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'', "
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'', "
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'', "
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'', "
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'', "
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'', "
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'', "
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'', "
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'', "
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'', "

                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & WW_CustomerCd(WW_Cnt) & ", "

                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'" & P_GetForDbSetString(WW_CutomerName(WW_Cnt)) & "', "
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'" & P_GetForDbSetString(WW_CustomerKana(WW_Cnt)) & "', "
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'" & P_GetForDbSetString(WW_CustomerGroupName(WW_Cnt)) & "', "
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'" & P_GetForDbSetString(WW_CustomerStaffName(WW_Cnt)) & "', "
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "" & P_GetForDbSetString(WW_CutomerCityCd(WW_Cnt)) & ", "

                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'" & P_GetForDbSetString(WW_CutomerPostNo(WW_Cnt)) & "', "
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'" & P_GetForDbSetString(WW_CutomerAddress1(WW_Cnt)) & "', "
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'" & P_GetForDbSetString(WW_CutomerAddress2(WW_Cnt)) & "', "
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'" & P_GetForDbSetString(WW_CutomerAddress3(WW_Cnt)) & "', "
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'" & P_GetForDbSetString(WW_CutomerTelNoView(WW_Cnt)) & "', "
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'', "
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "0, "
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'" & P_GetForDbSetString(WW_Notes(WW_Cnt)) & "', "
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'" & P_GetForDbSetString(WW_StaffName(WW_Cnt)) & "', "
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "" & WW_StaffCd(WW_Cnt) & ", "

                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'', "
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'', "
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'', "

                ' The tax-basis remark goes into TaxInfo only for member type 2.
                If InIntMemberType = 2 Then
                    WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'" & WW_Remarks & "', "
                Else
                    WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'', "
                End If

                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'', "
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'', "
                ' Of the total columns, only ShohizeiMoney is filled, as quoted text of the
                ' accumulated tax; the other total columns stay empty.
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'" & WW_ShohizeiMoney(WW_Cnt) & "', "
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'', "

                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'" & P_GetForDbSetString(WW_Furikomi1) & "', "
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'" & P_GetForDbSetString(WW_Furikomi2) & "', "
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'" & P_GetForDbSetString(WW_Furikomi3) & "', "
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'" & P_GetForDbSetString(WW_Furikomi4) & "', "
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'" & P_GetForDbSetString(WW_Furikomi5) & "', "

                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'" & P_GetForDbSetString(WW_JishaNm1) & "', "
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'" & P_GetForDbSetString(WW_JishaNm2) & "', "
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'" & P_GetForDbSetString(WW_JishaPostNo) & "', "
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'" & P_GetForDbSetString(WW_JishaAdress1) & "', "
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'" & P_GetForDbSetString(WW_JishaAdress2) & "', "
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'" & P_GetForDbSetString(WW_JishaAdress3) & "', "
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'" & P_GetForDbSetString(WW_JishaTelFax) & "', "
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'" & P_GetForDbSetString(WW_UserNmTopInfo) & "', "
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'" & P_GetForDbSetString(WW_HanbaiKbnNm(WW_Cnt)) & "', "

                ' A non-numeric bill-to code is written as 0 in BillingCd.
                If IsNumeric(WW_BillCd(WW_Cnt)) Then
                    WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "" & WW_BillCd(WW_Cnt) & ", "
                Else
                    WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "0, "
                End If

                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'" & P_GetForDbSetString(WW_YobiMemo0(WW_Cnt)) & "', "
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'" & P_GetForDbSetString(WW_YobiMemo1(WW_Cnt)) & "', "

                ' YobiMemo2 carries the run parameters as "<" + year + month + "-" + date mode +
                ' "-" + type mode + "-" + member type + "-" + print mode + ">". In member type 2
                ' the taxable-mark note follows. Example with date mode 1, type 201, member type 2
                ' and print mode P: "<YYYYMM-1-201-2-P>" plus the note.
                If InIntMemberType = 2 Then
                    WW_RemarkPrn = "※区分の * 印は課税対象です。"
                Else
                    WW_RemarkPrn = ""
                End If

                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'" & P_GetForDbSetString("<" & InStrTargetYYYY & InStrTargetMM & "-" & InIntDateMode & "-" & InIntTypeMode & "-" & InIntMemberType & "-" & InStrPrintMode & ">" & WW_RemarkPrn) & "', "

                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'" & P_GetForDbSetString(WW_YobiMemo3(WW_Cnt)) & "', "
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'" & P_GetForDbSetString(WW_YobiMemo4(WW_Cnt)) & "', "
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'" & P_GetForDbSetString(WW_YobiMemo5(WW_Cnt)) & "', "
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'" & P_GetForDbSetString(WW_YobiMemo6(WW_Cnt)) & "', "
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'" & P_GetForDbSetString(WW_YobiMemo7(WW_Cnt)) & "', "
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'" & P_GetForDbSetString(WW_YobiMemo8(WW_Cnt)) & "', "
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "'" & P_GetForDbSetString(WW_YobiMemo9(WW_Cnt)) & "', "

                ' Previous billed amount, deposits, carry-over, sales and billed total are written
                ' unquoted. They are followed by the system tax rate, tax mode and rounding, which
                ' are the same for every bill-to.
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "" & WW_ZenkaiSeikyu(WW_Cnt) & ", "
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "" & WW_ZenkaiNyukin(WW_Cnt) & ", "
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "" & WW_ZenkaiZan(WW_Cnt) & ", "
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "" & WW_ZenkaiUri(WW_Cnt) & ", "
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "" & WW_Seikyu(WW_Cnt) & ", "

                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "" & WW_ZeiRitsu & ", "
                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "" & WW_ZeiKbn & ", "

                WW_Command1(WW_Cnt) = WW_Command1(WW_Cnt) & "" & WW_ZeiKeisan & ") "
            Next

            ' Second pass, which builds the detail rows and the padding. WW_Hantei2 is the page
            ' number and WW_PrintCnt the row within the page, with BlcNo = WW_PrintCnt + (page −
            ' 1) × WW_IntMaxLine. WW_CntTmp3 counts entries in WW_Command2; these include padding
            ' rows, so it can exceed the number of detail rows.
            WW_CntTmp3 = 0
            ReDim WW_Command2(WW_CntTmp3)

            WW_BbCnt = 0
            WW_Hantei2 = 1
            WW_PrintCnt = 0
            WW_ReccntMax = 1
            WW_Hantei1 = 0

            For WW_Cnt = 1 To UBound(WW_ArrayMemberMem)

                WW_CntTmp3 = WW_CntTmp3 + 1
                ReDim Preserve WW_Command2(WW_CntTmp3)

                WW_BbCnt = WW_BbCnt + 1

                If WW_BbCnt = 1 Then
                    WW_Hantei1 = CInt(WW_ArrayMemberMem(WW_Cnt))
                End If

                '請求先が変わったら残り行を空行で埋める
                If WW_Hantei1 <> CDbl(WW_ArrayMemberMem(WW_Cnt)) Then

                    ' On a change of bill-to, the previous group's current page is filled with
                    ' blank rows from P_SetMemberDataDefault up to WW_IntMaxLine. The slot already
                    ' reserved for the current row is used first, so after padding the last slot
                    ' is again free for the current row.
                    If WW_PrintCnt < WW_IntMaxLine Then
                        For WW_Cnt2 = WW_PrintCnt + 1 To WW_IntMaxLine
                            WW_PrintCnt = WW_PrintCnt + 1
                            WW_Command2(WW_CntTmp3) = P_SetMemberDataDefault(WW_Hantei1.ToString, (WW_PrintCnt + (WW_Hantei2 - 1) * WW_IntMaxLine).ToString, "0", WW_Hantei2, WW_ArrayProcMemCnt(WW_ReccntMax))

                            WW_CntTmp3 = WW_CntTmp3 + 1
                            ReDim Preserve WW_Command2(WW_CntTmp3)
                        Next
                    End If

                    ' The page number, row counter, header cursor and row limit are reset for the
                    ' new bill-to.
                    WW_Hantei2 = 1
                    WW_PrintCnt = 0
                    WW_Hantei1 = CInt(WW_ArrayMemberMem(WW_Cnt))
                    WW_ReccntMax = WW_ReccntMax + 1

                    WW_IntMaxLine = WW_IntMaxLineW

                End If

                WW_PrintCnt = WW_PrintCnt + 1

                ' A row past the limit starts a new page at row 1, and from page 2 on the limit
                ' becomes WW_IntMaxLine2. With 33 then 38 rows, row 1 of page 2 gets BlcNo 1 + (2
                ' − 1) × 38 = 39.
                If WW_PrintCnt > WW_IntMaxLine Then
                    WW_Hantei2 = WW_Hantei2 + 1
                    WW_PrintCnt = 1
                    If WW_Hantei2 = 2 Then
                        WW_IntMaxLine = WW_IntMaxLine2
                    End If
                End If

                WW_Command2(WW_CntTmp3) = ""

                ' Values follow the sub-table column order, starting with the bill-to code and the
                ' computed BlcNo.
                WW_Command2(WW_CntTmp3) = WW_Command2(WW_CntTmp3) & WW_ArrayMemberMem(WW_Cnt) & ", "
                WW_Command2(WW_CntTmp3) = WW_Command2(WW_CntTmp3) & (WW_PrintCnt + (WW_Hantei2 - 1) * WW_IntMaxLine) & ", "   'BlcNo
                WW_Command2(WW_CntTmp3) = WW_Command2(WW_CntTmp3) & WW_BlcNoSub(WW_Cnt) & ", "
                WW_Command2(WW_CntTmp3) = WW_Command2(WW_CntTmp3) & WW_OrderNo(WW_Cnt) & ", "
                WW_Command2(WW_CntTmp3) = WW_Command2(WW_CntTmp3) & "'" & WW_Grp1(WW_Cnt) & "', "
                WW_Command2(WW_CntTmp3) = WW_Command2(WW_CntTmp3) & "'" & WW_Grp2(WW_Cnt) & "', "
                WW_Command2(WW_CntTmp3) = WW_Command2(WW_CntTmp3) & "'" & WW_Grp3(WW_Cnt) & "', "
                WW_Command2(WW_CntTmp3) = WW_Command2(WW_CntTmp3) & "'" & WW_Grp4(WW_Cnt) & "', "
                WW_Command2(WW_CntTmp3) = WW_Command2(WW_CntTmp3) & "'" & P_GetForDbSetString(WW_Hinmei(WW_Cnt)) & "', "
                WW_Command2(WW_CntTmp3) = WW_Command2(WW_CntTmp3) & "'" & WW_Price(WW_Cnt) & "', "
                WW_Command2(WW_CntTmp3) = WW_Command2(WW_CntTmp3) & "'" & P_GetForDbSetString(WW_Suryo(WW_Cnt)) & "', "
                WW_Command2(WW_CntTmp3) = WW_Command2(WW_CntTmp3) & "'" & P_GetForDbSetString(WW_Unit(WW_Cnt)) & "', "
                WW_Command2(WW_CntTmp3) = WW_Command2(WW_CntTmp3) & "'" & WW_BuhinMoney(WW_Cnt) & "', "
                WW_Command2(WW_CntTmp3) = WW_Command2(WW_CntTmp3) & "'" & WW_GijutsuMoney(WW_Cnt) & "', "
                WW_Command2(WW_CntTmp3) = WW_Command2(WW_CntTmp3) & "'" & WW_ShohiyoMoney(WW_Cnt) & "', "
                WW_Command2(WW_CntTmp3) = WW_Command2(WW_CntTmp3) & "'" & P_GetForDbSetString(WW_Tax(WW_Cnt)) & "', "
                ' Pages is the current page number, and MaxPages is the count the first pass found
                ' for this bill-to.
                WW_Command2(WW_CntTmp3) = WW_Command2(WW_CntTmp3) & WW_Hantei2 & ", "
                WW_Command2(WW_CntTmp3) = WW_Command2(WW_CntTmp3) & WW_ArrayProcMemCnt(WW_ReccntMax) & ", "
                WW_Command2(WW_CntTmp3) = WW_Command2(WW_CntTmp3) & "" & WW_KazeiMoney(WW_Cnt) & ", "
                WW_Command2(WW_CntTmp3) = WW_Command2(WW_CntTmp3) & "" & WW_Nebiki(WW_Cnt) & ", "
                WW_Command2(WW_CntTmp3) = WW_Command2(WW_CntTmp3) & "" & WW_HikazeiMoney(WW_Cnt) & ", "
                WW_Command2(WW_CntTmp3) = WW_Command2(WW_CntTmp3) & "" & WW_KazeiTax(WW_Cnt) & ", "
                WW_Command2(WW_CntTmp3) = WW_Command2(WW_CntTmp3) & "'" & WW_ZeikomiKbnName(WW_Cnt) & "', "
                WW_Command2(WW_CntTmp3) = WW_Command2(WW_CntTmp3) & "" & WW_TaxRitsu(WW_Cnt) & ", "
                WW_Command2(WW_CntTmp3) = WW_Command2(WW_CntTmp3) & "" & WW_SeikyuMem(WW_Cnt) & ", "
                WW_Command2(WW_CntTmp3) = WW_Command2(WW_CntTmp3) & "" & WW_NyukinMem(WW_Cnt) & ", "
                ' Continuation rows carry ChrW(27) here instead of a sale date.
                WW_Command2(WW_CntTmp3) = WW_Command2(WW_CntTmp3) & "'" & WW_DateSaled(WW_Cnt) & "') "
            Next

            '最終頁の残り行を空行で埋める
            If WW_PrintCnt < WW_IntMaxLine Then
                For WW_Cnt2 = WW_PrintCnt + 1 To WW_IntMaxLine
                    WW_CntTmp3 = WW_CntTmp3 + 1
                    ReDim Preserve WW_Command2(WW_CntTmp3)
                    WW_PrintCnt = WW_PrintCnt + 1
                    WW_Command2(WW_CntTmp3) = P_SetMemberDataDefault(WW_Hantei1.ToString, (WW_PrintCnt + (WW_Hantei2 - 1) * WW_IntMaxLine).ToString, "0", WW_Hantei2, WW_ArrayProcMemCnt(WW_ReccntMax))
                Next
            End If

            '伝票書き込み
            WW_Transaction = PubCnectTemp1.BeginTransaction(IsolationLevel.ReadCommitted)

            WW_IntReccntErr = 0
            WW_Sub_IntReccnt = 0
            For WW_Cnt = 1 To UBound(WW_Command1)

                ' Slot 0 and blank entries are skipped. Each executed insert increments
                ' WW_Sub_IntReccnt.
                If Trim(WW_Command1(WW_Cnt) & Space(1)) <> "" Then
                    ' Each value list gets its own OleDbCommand, bound to the shared transaction
                    ' and disposed right after execution.
                    WW_Command_Temp = New OleDbCommand(W_Command91 & WW_Command1(WW_Cnt), PubCnectTemp1)
                    WW_Command_Temp.Transaction = WW_Transaction
                    WW_Command_Temp.ExecuteNonQuery()
                    WW_Command_Temp.Dispose()
                    WW_Sub_IntReccnt = WW_Sub_IntReccnt + 1
                End If
            Next

            If WW_IntReccntErr = 0 Then

                For WW_Cnt = 1 To UBound(WW_Command2)
                    If Trim(WW_Command2(WW_Cnt) & Space(1)) <> "" Then
                        WW_Command_Temp2 = New OleDbCommand(W_Command92 & WW_Command2(WW_Cnt), PubCnectTemp1)
                        WW_Command_Temp2.Transaction = WW_Transaction
                        WW_Command_Temp2.ExecuteNonQuery()
                        WW_Command_Temp2.Dispose()
                        WW_Sub_IntReccnt = WW_Sub_IntReccnt + 1
                    End If
                Next

            End If

            If WW_IntReccntErr > 0 Then
                WW_Transaction.Rollback()
            ElseIf WW_Sub_IntReccnt > 0 Then
                ' The transaction is committed only when at least one insert ran, and only then is
                ' the bill-to count returned.
                WW_Transaction.Commit()

                P_MakeTmpRptHHK_Ikkatus = UBound(WW_BillCdIndex)

            End If

            ' TEMP1 is closed only if this function opened it.
            If WW_OpenTemp1 Then
                S_JetMdbCloseTempMdb1()
            End If

        End If
SKIP:

    End Function

    '''<summary>明細行数から頁数を求める（1頁目と2頁目以降の行数）</summary>
    Private Function GetIkkatsuPageCount(ByVal InIntRows As Integer, ByVal InIntFirst As Integer, ByVal InIntNext As Integer) As Integer
        ' Any row count within the first page's limit, including 0, is one page.
        If InIntRows <= InIntFirst Then
            Return 1
        End If
        ' Otherwise the result is one page plus P_GetNumRoundUp of the remaining rows over the
        ' later-page limit, both passed as strings. With 80 rows and 38/38 that is 1 plus
        ' P_GetNumRoundUp("42", "38"), which is 3 pages when the helper rounds the quotient up.
        Return 1 + CInt(P_GetNumRoundUp((InIntRows - InIntFirst).ToString, CStr(InIntNext)))
    End Function

End Module
