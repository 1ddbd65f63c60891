' Builds two temporary report tables for one order: a single summary row in TmpRptHANA4WPMain and
' a page-padded set of detail rows in TmpRptHANA4WPSub, both in the temporary database reached
' through PubCnectTemp1. The order's member rows are read from PubCnDat, each joined to its
' summary row. The first row supplies every header, customer, total and own-company field. Each
' row's product text is wrapped by P_MakeTmpRptHANA4WP_SubLine and turned into detail rows by
' P_MakeTmpRptHANA4WP_SubMeisai, which collects them in the module-level ObjstrDat2 array. After
' the read, blank rows fill the last page, every detail row is closed with the page count, and all
' inserts run in one transaction. The temporary database is opened and closed here only when it
' was not already open, and the caller learns of success only through the returned flag.
Option Strict Off
Option Explicit On

Partial Module ComMjMakeTemp

    ''' <summary>
    ''' Returns True only when the transaction that inserts the rows has committed. Every early exit
    ''' returns False after showing a message: a failed open, a failed table clear or an order with
    ''' no rows. Unexpected errors are rethrown after rollback. InBlnFurikomiComent decides whether
    ''' the own-company transfer comment is copied into YobiMemoA.
    ''' </summary>
    Public Function P_MakeTmpRptHANA4WP(ByVal InIntOrderNo As Integer, ByVal InIntDateMode As Integer, ByVal InIntTypeMode As Integer, ByVal InIntModeAtena As Integer, ByVal InBlnTempDelete As Boolean, ByVal InBlnFurikomiComent As Boolean) As Boolean
        '=========================================================================================
        '機能：作業テーブル作成処理
        '
        '引数：IN  InIntOrderNo  ：実行時見積番号
        '    ：IN  InIntDateMode ：処理対象日区分(intCmbDateKbn)
        '    ：IN  InIntTypeMode ：見積書等の種類
        '    ：IN  InIntModeAtena：0=文書中顧客,1=窓口顧客，2=保険者・同意者 
        '    ：IN  InBlnTempDelete:true の時一時テーブルサマリ及び明細テーブルをＤＥＬＥＴＥする
        '
        '戻値：True=作成,False=非作成
        '		
        '備考：
        '=========================================================================================
        Dim strSQL As String	'SQL文
        Dim strSQL1 As String
        Dim strSQL2 As String
        Dim strSQL3 As String	'SQL文
        Dim strSQL4 As String
        Dim strInsSQL As String
        Dim strSubInsSQL As String
        ' Holds the VALUES list for the one summary row. It is built only from the first read row
        ' and must list its values in exactly the order of the column list in strInsSQL.
        Dim strValues As String
        Dim strSubValues As String
        Dim cmdOLEDB2 As System.Data.OleDb.OleDbCommand

        Dim rdOLEDB As System.Data.OleDb.OleDbDataReader
        Dim DtNow As Date
        Dim intLoopCount As Integer

        Dim intCnt1 As Integer
        Dim intCnt2 As Integer
        Dim intCnt3 As Integer
        Dim intOkCounter As Integer
        Dim intRtn As Integer
        Dim intLoopMax As Integer
        Dim strOut As String	   'データ中身
        Dim strOutSmall As String	   'データ中身
        Dim strOutItemCode As String	   'データ中身
        Dim strOutItemCodeName As String	   'データ中身
        Dim strAllOut As String 'データ中身
        Dim dblPrice As Double

        Dim strSQLOrder As String
        Dim strWHERE As String
        Dim strNewSQL As String
        Dim strArg As String
        Dim intcnt As Integer
        Dim intTemp As Integer
        ' Scratch array reused for wrapped text lines, customer address lines, the billing
        ' customer record and the own-company record split on tabs. Each use resets or re-splits
        ' it, so its content is only meaningful right after the call that filled it.
        Dim strDat5() As String
        ' Becomes True only after a commit, and is the value the function finally returns.
        Dim blnDBPutFlg As Boolean
        ' Number of detail rows per page, chosen from the report type below and passed both to the
        ' detail builder and to the page-padding arithmetic.
        Dim intLineMax As Integer
        Dim str_CustCD As String
        Dim str_CustNM As String
        Dim str_CustGP As String
        Dim str_CustSF As String
        Dim str_CustKN As String
        Dim str_CustCT As String
        Dim str_IncCusCT As String
        Dim str_StrCus1 As String
        Dim str_StrCus2 As String
        Dim str_Postno As String
        Dim str_Address1 As String
        Dim str_Address2 As String
        Dim str_Address3 As String
        Dim str_Address4 As String
        Dim str_Address5 As String
        Dim str_Address6 As String
        Dim str_Address7 As String
        Dim str_TelNo As String
        Dim str_TelInSide As String
        Dim str_TelCell As String


        Dim strName() As String
        Dim strKana() As String
        Dim strGroup() As String
        Dim str_CmpClause As String
        Dim str_ListOrder As String
        Dim str_from As String


        Dim strJishaInfo As String
        Dim s_msgbox_msg As String
        Dim s_msgbox_kbn As String
        Dim s_msgbox_rtn As Integer

        ' Row count of the first page; it is set equal to intLineMax, so in the padding formula
        ' the first and later pages hold the same number of rows.
        Dim intCutomerPage As Integer

        Dim blnStart As Boolean
        ' Wrap width handed to P_MakeTmpRptHANA4WP_SubLine when product text is split into lines.
        Dim DblHeight As Double

        Dim blnConnectionOpen As Boolean    'MDBのオープン状態チェック用

        Dim cnTrans As System.Data.OleDb.OleDbTransaction
        Dim cmd As System.Data.OleDb.OleDbCommand

        ' Source table names: types 101 to 104 and 121, 122, 124 read the TblDtOrderHan tables,
        ' and every other type reads TblDtOrderMain and TblDtOrderMember.
        Dim strTableNameSmr As String
        Dim strTableNameMem As String

        Dim FucFlg_Main_Table As String
        Dim FucFlg_Main_Sub As String
        Dim FucFlg_Main_ItemNum As String

        Dim intSide As Integer
        ' Page count of the detail section, starting at 1. After the detail builder has run, it
        ' decides how many blank rows are added and is written into each detail row's page
        ' columns.
        Dim intMaxSide As Integer
        Dim intDataCount As Integer
        Dim intOkOkCount As Integer
        Dim intOkOkOkCount As Integer
        Dim rtnStrDate1 As String
        Dim rtnStrDate2 As String
        Dim rtnStrDate3 As String
        Dim rtnStrDate4 As String
        Dim rtnStrDate5 As String
        Dim rtnStrDate6 As String
        Dim rtnStrDate7 As String
        Dim rtnStrDate8 As String
        Dim rtnStrDate9 As String
        Dim rtnStrDate10 As String

        Dim str_temp As String

        Dim adrsdat() As String
        Dim i As Integer

        P_MakeTmpRptHANA4WP = False                          '戻り値初期化
        ' blnStart is not changed anywhere else in this function, so the billing branch below
        ' always takes the summary row's own billing columns rather than the customer lookup.
        blnStart = True
        ' Each report type fixes three things used later: rows per page, which table pair is read
        ' and the wrap width. For example, type 102 with a margine.ini value of "0" gets 33 rows
        ' per page from the Han tables with width 410, while an unlisted type falls to Case Else
        ' with width 360.
        Select Case InIntTypeMode
            Case 11, 21, 31
                ' General report types take their page length from ObjCnMaxLineIppan and read the
                ' plain order tables.
                intLineMax = ObjCnMaxLineIppan
                strTableNameSmr = "TblDtOrderMain"
                strTableNameMem = "TblDtOrderMember"
                dblHeight = 410

            Case 101, 102, 103, 104
                ' The per-type key in margine.ini picks the page length: a value of "0", which is
                ' also the default when the key is missing, gives 33 rows, and any other value
                ' gives 28.
                If P_IniRead(PubStrCurrentPath & "margine.ini", ObjCnAppKeyHaed & InIntTypeMode.ToString, ObjCnKeyRptType, "0") = "0" Then
                    intLineMax = 33
                Else
                    intLineMax = 28
                End If
                strTableNameSmr = "TblDtOrderHanMain"
                strTableNameMem = "TblDtOrderHanMember"
                dblHeight = 410

                '20130711パチプロより見積書等は発行しない
            Case 121, 122, 124


                ' These types use fixed 41-row pages and the narrower 372 wrap width.
                intLineMax = 41
                strTableNameSmr = "TblDtOrderHanMain"
                strTableNameMem = "TblDtOrderHanMember"
                dblHeight = 372

            Case 13, 23, 33
                ' Types 13, 23 and 33 share the maintenance page length with the Case Else branch
                ' but keep the 410 width.
                intLineMax = ObjCnMaxLineSeibi
                strTableNameSmr = "TblDtOrderMain"
                strTableNameMem = "TblDtOrderMember"
                dblHeight = 410

            Case Else

                ' Unlisted types use the maintenance page length with the plain order tables and a
                ' 360 width.
                intLineMax = ObjCnMaxLineSeibi
                strTableNameSmr = "TblDtOrderMain"
                strTableNameMem = "TblDtOrderMember"

                dblHeight = 360
        End Select

        ' The first-page size used by the padding formula; it is kept separate from intLineMax so
        ' the two can differ.
        intCutomerPage = intLineMax

        ' If the caller has not opened the temporary database, it is opened here.
        ' blnConnectionOpen then records that this function owns the connection and must close it
        ' on every exit path.
        If PubBlnOpenModeTemp1 = False Then
            blnConnectionOpen = True

            If P_JetMdbOpenTempMdb1() = False Then
                s_msgbox_msg = "データベースオープンエラー " _
                & "TEMP1" & vbCrLf & PubStrTmpFullName1
                s_msgbox_kbn = "S"
                s_msgbox_rtn = 1
                S_MsgBox(s_msgbox_msg, s_msgbox_kbn, s_msgbox_rtn)
                'ロックの解除
                My.Forms.ComFrmGetStringWIdth.Close()
                GoTo PROC_EXIT
            End If
        End If

        blnDBPutFlg = False

        ' When requested, both temporary tables are emptied before new rows are added. If either
        ' delete fails, the run stops with False, closing the database only when it was opened
        ' here. Without clearing, rows already in the tables stay beside the new ones.
        If InBlnTempDelete = True Then
            If P_JetTempMdb1TableDelete("TmpRptHANA4WPMain") = False Then
                s_msgbox_msg = "TmpRptHANA4WPMain DELETE 失敗 処理を中止します。"
                s_msgbox_kbn = "S"
                s_msgbox_rtn = 1
                S_MsgBox(s_msgbox_msg, s_msgbox_kbn, s_msgbox_rtn)
                If blnConnectionOpen = True Then
                    S_JetMdbCloseTempMdb1()
                End If
                GoTo PROC_EXIT
            End If

            If P_JetTempMdb1TableDelete("TmpRptHANA4WPSub") = False Then
                s_msgbox_msg = "TmpRptHANA4WPSub DELETE 失敗 処理を中止します。"
                s_msgbox_kbn = "S"
                s_msgbox_rtn = 1
                S_MsgBox(s_msgbox_msg, s_msgbox_kbn, s_msgbox_rtn)
                If blnConnectionOpen = True Then
                    S_JetMdbCloseTempMdb1()
                End If
                GoTo PROC_EXIT
            End If

        End If

        'システム時間セット
        DtNow = Date.Now



        ' The select lists member (detail) columns first and then summary columns. Because of the
        ' join, every detail row repeats the summary values, which is why only the first row is
        ' used for the header.
        strSQL = "SELECT "
        strSQL &= strTableNameMem & ".OrderNo, "
        strSQL &= strTableNameMem & ".BlcNo, "
        strSQL &= strTableNameMem & ".MfShohinIdKey, "
        strSQL &= strTableNameMem & ".Grp1, "
        strSQL &= strTableNameMem & ".Grp2, "
        strSQL &= strTableNameMem & ".HINMEI, "
        strSQL &= strTableNameMem & ".PRICE, "
        strSQL &= strTableNameMem & ".Suryo, "
        strSQL &= strTableNameMem & ".TotalPRICE, "
        strSQL &= strTableNameMem & ".UNIT_NM, "
        strSQL &= strTableNameMem & ".MAX_SHOSU, "
        strSQL &= strTableNameMem & ".KazeiKbn, "

        strSQL &= strTableNameSmr & ".DateEstimate, "				'見積日
        strSQL &= strTableNameSmr & ".DatePrintEstimate, "			'見積印刷日
        strSQL &= strTableNameSmr & ".DateOrder, "				    '発注日
        strSQL &= strTableNameSmr & ".DateSeikyu, "				    '請求日
        strSQL &= strTableNameSmr & ".DateSaled, "				    '売上日
        strSQL &= strTableNameSmr & ".DatePrintNohinsho, "			'納品書作成日
        strSQL &= strTableNameSmr & ".DatePrintSeikyusho," 			'請求書作成日
        strSQL &= strTableNameSmr & ".DateNoki,"                     '2020/10/19 納期予定日
        strSQL &= strTableNameSmr & ".ReportType, "				    '作成帳票タイプ
        strSQL &= strTableNameSmr & ".TotalNyukinGaku, "			    '入金額
        strSQL &= strTableNameSmr & ".TotalGokeiGaku, "			    '合計額
        strSQL &= strTableNameSmr & ".TotalZeinukiGaku, "			'税抜額
        strSQL &= strTableNameSmr & ".TotalKazeiTaishoGaku, "		'課税対象額
        strSQL &= strTableNameSmr & ".TotalHikazeiTaishoGaku, "		'非課税対象額
        strSQL &= strTableNameSmr & ".TaxRitsu, "					'税率
        strSQL &= strTableNameSmr & ".TaxKbn, "					    '税区分
        strSQL &= strTableNameSmr & ".TaxHasuShori, "				'税端数処理
        strSQL &= strTableNameSmr & ".TotalTaxGaku, "				'消費税
        strSQL &= strTableNameSmr & ".TotalGijutsu, "				'技術料合計
        strSQL &= strTableNameSmr & ".TotalBuhin, "				    '部品　　合計
        strSQL &= strTableNameSmr & ".TotalSonota, "				    'その他　合計
        strSQL &= strTableNameSmr & ".TotalZeiHoken, "				'税・保険　合計
        strSQL &= strTableNameSmr & ".TotalNebiki, "				    '値引　合計
        strSQL &= strTableNameSmr & ".TotalGenka, "				    '原価計
        strSQL &= strTableNameSmr & ".CarName, "				        '車名
        strSQL &= strTableNameSmr & ".CarKindNm, "				    '車種
        strSQL &= strTableNameSmr & ".GradeType, "				    '型式
        strSQL &= strTableNameSmr & ".Katashiki, "				    '型
        strSQL &= strTableNameSmr & ".RikuunKyoku, "				    '陸運局
        strSQL &= strTableNameSmr & ".NumPlateNum1, "				'ナンバープレート番号１
        strSQL &= strTableNameSmr & ".NumPlateKigo, "				'ナンバープレート記号
        strSQL &= strTableNameSmr & ".NumPlateNum2, "				'ナンバープレート番号２
        strSQL &= strTableNameSmr & ".ShadaiBango, "				    '車台番号
        strSQL &= strTableNameSmr & ".SokoKyori, "				    '走行距離
        strSQL &= strTableNameSmr & ".KatashikiNo, "				    '型式コード
        strSQL &= strTableNameSmr & ".RuibetsuNo, "				    '類別区分番号
        strSQL &= strTableNameSmr & ".ShonenGengo, "				    '初年度元号
        strSQL &= strTableNameSmr & ".ShonenNen, "				    '初年度年
        strSQL &= strTableNameSmr & ".ShonenTuki, "				    '初年度月
        strSQL &= strTableNameSmr & ".DateShaken, "				    '車検有効期限日
        strSQL &= strTableNameSmr & ".GendokiKatashiki, "			'原動機型式
        strSQL &= strTableNameSmr & ".DateToroku, "				    '登録時期(西暦)
        strSQL &= strTableNameSmr & ".CustomerCd, "				    '顧客コード
        strSQL &= strTableNameSmr & ".CutomerName, "				    '顧客名
        strSQL &= strTableNameSmr & ".CustomerKana, "				'顧客名カナ　
        strSQL &= strTableNameSmr & ".CustomerGroupName, "			'顧客グループ
        strSQL &= strTableNameSmr & ".CustomerStaffName, "			'顧客担当者
        strSQL &= strTableNameSmr & ".CutomerCityCd, "				'顧客自治体コード
        strSQL &= strTableNameSmr & ".CutomerPostNo, "				'顧客ＳＥＱ(郵便番号)
        strSQL &= strTableNameSmr & ".CutomerPrefName, "			    '顧客ＳＥＱ(都道府県名)
        strSQL &= strTableNameSmr & ".CutomerCityName, "			    '顧客ＳＥＱ(市町村名)
        strSQL &= strTableNameSmr & ".CutomerChoikiName, "			'顧客ＳＥＱ(地域名)
        strSQL &= strTableNameSmr & ".CutomerBanchi, "				'顧客番地
        strSQL &= strTableNameSmr & ".CutomerBuillName, "			'顧客ビル名
        strSQL &= strTableNameSmr & ".CutomerRoomNo, "				'顧客部屋番号
        strSQL &= strTableNameSmr & ".CutomerTelNo, "				'顧客電話番号
        strSQL &= strTableNameSmr & ".CutomerTel_InSideNo, "		    '顧客内線番号
        strSQL &= strTableNameSmr & ".CutomerTel_CellNo, "			'顧客携帯番号
        strSQL &= strTableNameSmr & ".CutomerTel_FaxNo, "			'顧客FAX番号
        strSQL &= strTableNameSmr & ".CustomerCarId, "				'顧客車ＩＤ
        strSQL &= strTableNameSmr & ".KbnCustomer, "				    '顧客区分
        strSQL &= strTableNameSmr & ".Notes, "				        '委託（備考欄）
        strSQL &= strTableNameSmr & ".StaffName, "				    '担当者・氏名（担当者マスタより名称取得）
        strSQL &= strTableNameSmr & ".StaffCd, "				        '担当者・コード（20091214 追加修正）
        strSQL &= strTableNameSmr & ".YushoMushoKbn, "				'4MA　HAN40　優書無書区分
        strSQL &= strTableNameSmr & ".DatePrintShijisho, "			'4MA　HAN40　指示書印刷日
        strSQL &= strTableNameSmr & ".BillKubun, "					'請求情報区分
        strSQL &= strTableNameSmr & ".BlanchNo, "					'請求情報枝番
        strSQL &= strTableNameSmr & ".BillingCd, "					'請求コード
        strSQL &= strTableNameSmr & ".BillingName, "				    '請求名
        strSQL &= strTableNameSmr & ".BillingrKana, "				'請求カナ
        strSQL &= strTableNameSmr & ".BillingGroupName, "			'請求グループ
        strSQL &= strTableNameSmr & ".BillingStaffName, "			'請求担当者
        strSQL &= strTableNameSmr & ".BillingCityCd, "				'請求自治体コード
        strSQL &= strTableNameSmr & ".BillingPostNo, "				'請求ＳＥＱ(郵便番号)
        strSQL &= strTableNameSmr & ".BillingPrefName, "			    '請求ＳＥＱ(都道府県名)
        strSQL &= strTableNameSmr & ".BillingCityName, "			    '請求ＳＥＱ(市町村名)
        strSQL &= strTableNameSmr & ".BillingChoikiName, "			'請求ＳＥＱ(地域名)
        strSQL &= strTableNameSmr & ".BillingBanchi, "				'請求番地
        strSQL &= strTableNameSmr & ".BillingBuillName, "			'請求ビル名
        strSQL &= strTableNameSmr & ".BillingRoomNo, "				'請求部屋番号
        strSQL &= strTableNameSmr & ".BillingTelNo, "				'請求電話番号
        strSQL &= strTableNameSmr & ".BillingTel_InSideNo, "		    '請求内線番号
        strSQL &= strTableNameSmr & ".BillingTel_CellNo, "			'請求携帯番号
        strSQL &= strTableNameSmr & ".Tel_FaxNo, "					'　請求FAX番号
        strSQL &= strTableNameSmr & ".MeisaiTankaShosu, "			'　明細単価小数　
        strSQL &= strTableNameSmr & ".HanbaiKbn, "					'　販売区分
        strSQL &= strTableNameSmr & ".YobiNum1, "					'　予備数値１
        strSQL &= strTableNameSmr & ".YobiNum2, "					'　予備数値２
        strSQL &= strTableNameSmr & ".YobiText1, "					'　予備文字１
        strSQL &= strTableNameSmr & ".DeleteFlg "

        'JOINさせる(１：ヘッダー、２：顧客)
        strSQL &= "FROM " & strTableNameMem
        ' The LEFT JOIN keeps member rows even when no summary row matches; in that case every
        ' summary column reads as null.
        strSQL &= " LEFT JOIN " & strTableNameSmr
        strSQL &= " ON " & strTableNameMem & ".OrderNo = " & strTableNameSmr & ".OrderNo "

        ' The Integer order number is concatenated directly into the filter. Ordering by BlcNo
        ' fixes the order in which detail rows are generated and therefore numbered.
        strWHERE = "WHERE (" & strTableNameMem & ".OrderNo=" & InIntOrderNo & ") "
        strSQL1 = "ORDER BY " & strTableNameMem & ".BlcNo, " & strTableNameMem & ".OrderNo; "

        strNewSQL = strSQL & strWHERE &
                    strSQL1


        '該当データを取得
        Try
        ' Reader over the joined rows; it is closed and its command disposed after the loop, and
        ' again in Finally if the loop fails.
        cmdOLEDB2 = New System.Data.OleDb.OleDbCommand(strNewSQL, PubCnDat)
        '該当データを取得
        rdOLEDB = cmdOLEDB2.ExecuteReader

        ' Column list of the summary insert. The values appended to strValues below are
        ' positional, so adding or moving a column here needs the matching change in the
        ' value-building code.
        strInsSQL = "INSERT INTO " & "TmpRptHANA4WPMain"
        strInsSQL = strInsSQL & " ("
        strInsSQL = strInsSQL & "OrderNo, "
        strInsSQL = strInsSQL & "TopRight1, "
        strInsSQL = strInsSQL & "TopRight2, "
        strInsSQL = strInsSQL & "CarNameCarKindNm, "
        strInsSQL = strInsSQL & "GradeType, "
        strInsSQL = strInsSQL & "Katashiki, "
        strInsSQL = strInsSQL & "TorokuNo, "
        strInsSQL = strInsSQL & "ShadaiBango, "
        strInsSQL = strInsSQL & "SokoKyori, "
        strInsSQL = strInsSQL & "KatashikiRuibetsuNo, "
        strInsSQL = strInsSQL & "ShonenTorokuGEEMM, "
        strInsSQL = strInsSQL & "DateShaken, "
        strInsSQL = strInsSQL & "GendokiKatashiki, "
        strInsSQL = strInsSQL & "DateToroku, "
        strInsSQL = strInsSQL & "CustomerCd, "
        strInsSQL = strInsSQL & "CutomerName, "
        strInsSQL = strInsSQL & "CustomerKana, "
        strInsSQL = strInsSQL & "CustomerGroupName, "
        strInsSQL = strInsSQL & "CustomerStaffName, "
        strInsSQL = strInsSQL & "CutomerCityCd, "
        strInsSQL = strInsSQL & "CutomerPostNo, "
        strInsSQL = strInsSQL & "CutomerAddress1, "
        strInsSQL = strInsSQL & "CutomerAddress2, "
        strInsSQL = strInsSQL & "CutomerAddress3, "
        strInsSQL = strInsSQL & "CutomerAddress4, "
        strInsSQL = strInsSQL & "CutomerAddress5, "
        strInsSQL = strInsSQL & "CutomerAddress6, "
        strInsSQL = strInsSQL & "CutomerAddress7, "
        strInsSQL = strInsSQL & "CutomerTelNoView, "
        strInsSQL = strInsSQL & "CodeView, "
        strInsSQL = strInsSQL & "CustomerCarId, "
        strInsSQL = strInsSQL & "Notes, "
        strInsSQL = strInsSQL & "StaffName, "
        strInsSQL = strInsSQL & "StaffCd, "
        strInsSQL = strInsSQL & "BuhinMoneyTotal, "
        strInsSQL = strInsSQL & "GijutsuMoneyTotal, "
        strInsSQL = strInsSQL & "ShohiyoMoneyTotal, "
        strInsSQL = strInsSQL & "TaxInfo, "
        strInsSQL = strInsSQL & "KazeiTotal, "
        strInsSQL = strInsSQL & "HikazeiTotal, "
        strInsSQL = strInsSQL & "ShohizeiMoney, "
        strInsSQL = strInsSQL & "TotalMoney, "
        strInsSQL = strInsSQL & "Furikomi1, "
        strInsSQL = strInsSQL & "Furikomi2, "
        strInsSQL = strInsSQL & "Furikomi3, "
        strInsSQL = strInsSQL & "Furikomi4, "
        strInsSQL = strInsSQL & "Furikomi5, "
        strInsSQL = strInsSQL & "JishaNm1, "
        strInsSQL = strInsSQL & "JishaNm2, "
        strInsSQL = strInsSQL & "JishaPostNo, "
        strInsSQL = strInsSQL & "JishaAdress1, "
        strInsSQL = strInsSQL & "JishaAdress2, "
        strInsSQL = strInsSQL & "JishaAdress3, "
        strInsSQL = strInsSQL & "JishaTelFax, "
        strInsSQL = strInsSQL & "UserNmTopInfo, "
        strInsSQL = strInsSQL & "HanbaiKbnNm, "
        strInsSQL = strInsSQL & "BillingCd, "
        strInsSQL = strInsSQL & "YobiMemo0, "
        strInsSQL = strInsSQL & "YobiMemo1, "
        strInsSQL = strInsSQL & "YobiMemo2, "
        strInsSQL = strInsSQL & "YobiMemo3, "
        strInsSQL = strInsSQL & "YobiMemo4, "
        strInsSQL = strInsSQL & "YobiMemo5, "
        strInsSQL = strInsSQL & "YobiMemo6, "
        strInsSQL = strInsSQL & "YobiMemo7, "
        strInsSQL = strInsSQL & "YobiMemo8, "
        strInsSQL = strInsSQL & "YobiMemo9, "
        strInsSQL = strInsSQL & "IkkatsuZenkai, "
        strInsSQL = strInsSQL & "IkkatsuNyukin, "
        strInsSQL = strInsSQL & "IkkatsuZan, "
        strInsSQL = strInsSQL & "IkkatsuUri, "
        strInsSQL = strInsSQL & "IkkatsuSeikyu, "
        strInsSQL = strInsSQL & "TaxRitsu, "
        strInsSQL = strInsSQL & "TaxKbn, "
        strInsSQL = strInsSQL & "TaxHasuShori, "
        strInsSQL = strInsSQL & "YobiMemoA, "
        strInsSQL = strInsSQL & "YobiMemoB, "
        strInsSQL = strInsSQL & "YobiMemoC, "
        strInsSQL = strInsSQL & "YobiMemoD, "
        strInsSQL = strInsSQL & "YobiMemoE, "
        strInsSQL = strInsSQL & "YobiMemoF, "
        strInsSQL = strInsSQL & "YobiMemoG, "
        strInsSQL = strInsSQL & "YobiMemoH, "
        strInsSQL = strInsSQL & "YobiMemoI, "
        strInsSQL = strInsSQL & "YobiMemoJ) "
        strInsSQL = strInsSQL & "values ("
        ' Column list of the detail insert. Each ObjstrDat2 entry supplies these eighteen values,
        ' and the last one, MaxPages, is appended only after all pages are known.
        strSubInsSQL = "INSERT INTO " & "TmpRptHANA4WPSub"
        strSubInsSQL = strSubInsSQL & " ("
        strSubInsSQL = strSubInsSQL & "OrderNo, "
        strSubInsSQL = strSubInsSQL & "BlcNo, "
        strSubInsSQL = strSubInsSQL & "BlcNoSub, "
        strSubInsSQL = strSubInsSQL & "MfShohinIdKey, "
        strSubInsSQL = strSubInsSQL & "Grp1, "
        strSubInsSQL = strSubInsSQL & "Grp2, "
        strSubInsSQL = strSubInsSQL & "Grp3, "
        strSubInsSQL = strSubInsSQL & "Grp4, "
        strSubInsSQL = strSubInsSQL & "HINMEI, "
        strSubInsSQL = strSubInsSQL & "PRICE, "
        strSubInsSQL = strSubInsSQL & "Suryo, "
        strSubInsSQL = strSubInsSQL & "Unit, "
        strSubInsSQL = strSubInsSQL & "BuhinMoney, "
        strSubInsSQL = strSubInsSQL & "GijutsuMoney, "
        strSubInsSQL = strSubInsSQL & "ShohiyoMoney, "
        strSubInsSQL = strSubInsSQL & "Tax, "
        strSubInsSQL = strSubInsSQL & "Pages, "
        strSubInsSQL = strSubInsSQL & "MaxPages) "
        strSubInsSQL = strSubInsSQL & "values ("
        strValues = ""
        intLoopCount = 0

        ' Page and row counters shared with P_MakeTmpRptHANA4WP_SubMeisai. ObjintDat2Cnt and
        ' ObjstrDat2 are module-level, so they are reset here; index 0 of ObjstrDat2 stays empty
        ' and detail rows start at 1.
        intMaxSide = 1
        intOkCounter = 0                '// 出力有　０以上
        ObjintDat2Cnt = 0

        ReDim ObjstrDat2(ObjintDat2Cnt)
        ' Every read row yields detail lines; only the first row also builds the whole summary
        ' VALUES list.
        While rdOLEDB.Read
            If rdOLEDB.HasRows Then
                intLoopCount += 1

                'サマリ日付
                If intLoopCount = 1 Then
                    ' Writes the OrderNo value, then TopRight1: the order number and customer code
                    ' in six-digit patterns joined by a hyphen. Types 121, 122 and 124 omit the
                    ' trailing hyphen that the other types keep.
                    strValues = strValues & rdOLEDB.Item("OrderNo").ToString & ", "
                    If InIntTypeMode = 121 Or _
                        InIntTypeMode = 122 Or _
                        InIntTypeMode = 124 Then
                        str_temp = P_NumFormatVB(rdOLEDB.Item("OrderNo").ToString, "000000") & "-" & _
                                                           P_NumFormatVB(rdOLEDB.Item("CustomerCd").ToString, "000000")
                    Else
                        str_temp = P_NumFormatVB(rdOLEDB.Item("OrderNo").ToString, "000000") & "-" & _
                                                           P_NumFormatVB(rdOLEDB.Item("CustomerCd").ToString, "000000") & "-"
                    End If

                    strValues = strValues & "'" & str_temp & "', "
                    ' TopRight2 date. The placeholder with blank year, month and day stays when
                    ' InIntDateMode matches no case or the chosen column is not a valid date. Mode
                    ' 1 uses today, 2 the estimate date, 3 the order date and 4 the sale date.
                    ' Mode 5 falls back from delivery date to sale date to order date to today, so
                    ' it always replaces the placeholder.
                    str_temp = "    年  月  日"
                    Select Case InIntDateMode

                        Case 1
                            str_temp = P_DateFormat2(P_GetDayOfNow(0), 10)
                        Case 2
                            If IsDate(rdOLEDB.Item("DateEstimate").ToString) = True Then
                                str_temp = P_DateFormat2(rdOLEDB.Item("DateEstimate").ToString, 10)
                            End If
                        Case 3
                            If IsDate(rdOLEDB.Item("DateOrder").ToString) = True Then
                                str_temp = P_DateFormat2(rdOLEDB.Item("DateOrder").ToString, 10)
                            End If

                        Case 4
                            If IsDate(rdOLEDB.Item("DateSaled").ToString) = True Then
                                str_temp = P_DateFormat2(rdOLEDB.Item("DateSaled").ToString, 10)
                            End If

                        Case 5
                            If IsDate(rdOLEDB.Item("DateNoki").ToString) = True Then
                                str_temp = P_DateFormat2(rdOLEDB.Item("DateNoki").ToString, 10)
                            ElseIf IsDate(rdOLEDB.Item("DateSaled").ToString) = True Then
                                str_temp = P_DateFormat2(rdOLEDB.Item("DateSaled").ToString, 10)
                            ElseIf IsDate(rdOLEDB.Item("DateOrder").ToString) = True Then
                                str_temp = P_DateFormat2(rdOLEDB.Item("DateOrder").ToString, 10)
                            Else
                                str_temp = P_DateFormat2(P_GetDayOfNow(0), 10)
                            End If

                    End Select
                    ' The chosen text is also stored in PubStrBeforePrintCheckDate, which is later
                    ' encoded into YobiMemo0, and an empty result falls back to today. The
                    ' placeholder is not a date, so it ends up producing an empty YobiMemo0.
                    If str_temp = "" Then
                        PubStrBeforePrintCheckDate = P_GetDayOfNow(0)
                    Else

                        PubStrBeforePrintCheckDate = str_temp
                    End If
                    strValues = strValues & "'" & str_temp & "', "

                    ' Car name and kind are joined with one space, or either one is used alone
                    ' when the other is blank. Here and below, Trim(value & Space(1)) gives the
                    ' trimmed text, which is empty for a null column.
                    str_temp = ""
                    If Trim(rdOLEDB.Item("CarName").ToString & Space(1)) <> "" Then
                        str_temp = Trim(rdOLEDB.Item("CarName").ToString & Space(1))
                    End If
                    If Trim(rdOLEDB.Item("CarKindNm").ToString & Space(1)) <> "" Then
                        If str_temp <> "" Then
                            str_temp = str_temp & Space(1) & Trim(rdOLEDB.Item("CarKindNm").ToString & Space(1))
                        Else
                            str_temp = Trim(rdOLEDB.Item("CarKindNm").ToString & Space(1))
                        End If
                    End If
                    strValues = strValues & "'" & P_GetForDbSetString(str_temp) & "', "
                    strValues = strValues & "'" & P_GetForDbSetString(Trim(rdOLEDB.Item("GradeType").ToString & Space(1))) & "', "
                    strValues = strValues & "'" & P_GetForDbSetString(Trim(rdOLEDB.Item("Katashiki").ToString & Space(1))) & "', "
                    '20090413　追加　START　リクエストNo-2819
                    str_temp = ""
                    ' The registration number is built with fixed-width blanks for missing parts
                    ' (4, 3, 2 and 4 spaces) so that present parts keep their columns. Example: a
                    ' blank office, number 500, a blank symbol and number 12 give five spaces,
                    ' 500, four spaces and 12.
                    If Trim(rdOLEDB.Item("RikuunKyoku").ToString & Space(1)) <> "" Then
                        str_temp = Trim(rdOLEDB.Item("RikuunKyoku").ToString & Space(1))
                    Else
                        str_temp = Space(4)
                    End If
                    If Trim(rdOLEDB.Item("NumPlateNum1").ToString & Space(1)) <> "" Then
                        str_temp = str_temp & Space(1) & Trim(rdOLEDB.Item("NumPlateNum1").ToString & Space(1))
                    Else
                        str_temp = str_temp & Space(1) & Space(3)
                    End If
                    If Trim(rdOLEDB.Item("NumPlateKigo").ToString & Space(1)) <> "" Then
                        str_temp = str_temp & Space(1) & Trim(rdOLEDB.Item("NumPlateKigo").ToString & Space(1))
                    Else
                        str_temp = str_temp & Space(1) & Space(2)
                    End If
                    If Trim(rdOLEDB.Item("NumPlateNum2").ToString & Space(1)) <> "" Then
                        str_temp = str_temp & Space(1) & Trim(rdOLEDB.Item("NumPlateNum2").ToString & Space(1))
                    Else
                        str_temp = str_temp & Space(1) & Space(4)
                    End If
                    strValues = strValues & "'" & P_GetForDbSetString(str_temp) & "', "
                    '20090413　追加　END　リクエストNo-2819

                    strValues = strValues & "'" & P_GetForDbSetString(Trim(rdOLEDB.Item("ShadaiBango").ToString & Space(1))) & "', "

                    str_temp = ""
                    ' Mileage is written with thousands separators and " Km" only when it is
                    ' numeric and nonzero, so 45678 becomes "45,678 Km". Zero or text leaves the
                    ' column empty.
                    If IsNumeric(rdOLEDB.Item("SokoKyori").ToString) = True Then
                        If CLng(rdOLEDB.Item("SokoKyori").ToString) <> 0 Then
                            str_temp = P_NumFormatVB(rdOLEDB.Item("SokoKyori").ToString, "#,##0") & " Km"

                        End If
                    End If
                    strValues = strValues & "'" & str_temp & "', "

                    str_temp = ""

                    ' For the model code and class number, a numeric model code uses the six-digit
                    ' pattern and takes the class number in its four-digit pattern only if that is
                    ' numeric too. A non-numeric model code is trimmed and takes any non-blank
                    ' class number, also trimmed. In both cases a hyphen separates the two.
                    If IsNumeric(rdOLEDB.Item("KatashikiNo").ToString) = True Then
                        str_temp = P_NumFormatVB(rdOLEDB.Item("KatashikiNo").ToString, "000000")
                        If IsNumeric(rdOLEDB.Item("RuibetsuNo").ToString) = True Then
                            str_temp = str_temp & "-" & P_NumFormatVB(rdOLEDB.Item("RuibetsuNo").ToString, "0000")
                        End If
                    Else
                        If Trim(rdOLEDB.Item("KatashikiNo").ToString & Space(1)) <> "" Then
                            str_temp = Trim(rdOLEDB.Item("KatashikiNo").ToString & Space(1))
                            If Trim(rdOLEDB.Item("RuibetsuNo").ToString & Space(1)) <> "" Then
                                str_temp = str_temp & "-" & Trim(rdOLEDB.Item("RuibetsuNo").ToString & Space(1))
                            End If
                        End If
                    End If
                    strValues = strValues & "'" & str_temp & "', "


                    str_temp = ""

                    ' First registration is written as era text from P_TransComboConst_Gengo (or
                    ' one space), then the year and month, each right-aligned in two characters.
                    ' Year 5 and month 3 give the era followed by " 5/ 3".
                    If Trim(rdOLEDB.Item("ShonenGengo").ToString & Space(1)) <> "" Then
                        str_temp = P_TransComboConst_Gengo(rdOLEDB.Item("ShonenGengo").ToString, 1)
                    Else
                        str_temp = Space(1)
                    End If

                    str_temp = str_temp & P_GetStringRight(Space(2) & rdOLEDB.Item("ShonenNen").ToString, 2) & "/" & _
                                        P_GetStringRight(Space(2) & rdOLEDB.Item("ShonenTuki").ToString, 2)
                    strValues = strValues & "'" & str_temp & "', "

                    str_temp = ""

                    ' The inspection expiry column is left empty when the value is not a date,
                    ' while the registration date below becomes a single space instead.
                    If IsDate(Trim(rdOLEDB.Item("DateShaken").ToString & Space(1))) = True Then
                        str_temp = P_DateFormat2(rdOLEDB.Item("DateShaken").ToString, 2)
                    End If
                    strValues = strValues & "'" & str_temp & "', "

                    strValues = strValues & "'" & P_GetForDbSetString(Trim(rdOLEDB.Item("GendokiKatashiki").ToString & Space(1))) & "', "

                    If IsDate(Trim(rdOLEDB.Item("DateToroku").ToString & Space(1))) = True Then
                        str_temp = P_DateFormat2(rdOLEDB.Item("DateToroku").ToString, 2)
                    Else
                        str_temp = Space(1)
                    End If
                    strValues = strValues & "'" & str_temp & "', "

                    ' CustomerCd goes in as a number without quotes.
                    strValues = strValues & rdOLEDB.Item("CustomerCd").ToString & ", "

                    ' Addressee choice: with mode 0, or when BillKubun is not "3", the document's
                    ' customer columns are used and the billing code stays 0. Otherwise the
                    ' billing side is used, and there YobiNum2 serves as the internal customer
                    ' class.
                    If InIntModeAtena = 0 Or rdOLEDB.Item("BillKubun").ToString <> "3" Then

                        '保険者・同意者以外
                        '20130225 S
                        '文書中顧客
                        str_CustCD = "0"                                    '顧客ＣＤ
                        str_CustNM = Trim(rdOLEDB.Item("CutomerName").ToString & Space(1))              '顧客名
                        str_CustGP = Trim(rdOLEDB.Item("CustomerGroupName").ToString & Space(1))        '顧客グループ名
                        str_CustSF = Trim(rdOLEDB.Item("CustomerStaffName").ToString & Space(1))        '顧客担当者名
                        str_IncCusCT = Trim(rdOLEDB.Item("KbnCustomer").ToString & Space(1))                '内部顧客区分
                        str_CustKN = Trim(rdOLEDB.Item("CustomerKana").ToString & Space(1))             '顧客名カナ
                        str_CustCT = Trim(rdOLEDB.Item("CutomerCityCd").ToString & Space(1))            '顧客自治体コード
                        str_Postno = Trim(rdOLEDB.Item("CutomerPostNo").ToString & Space(1))            '顧客郵便番号
                        str_Address1 = Trim(rdOLEDB.Item("CutomerPrefName").ToString & Space(1))        '顧客住所１（都道府県名）
                        str_Address2 = Trim(rdOLEDB.Item("CutomerCityName").ToString & Space(1))        '顧客住所２（市町村名）
                        str_Address3 = Trim(rdOLEDB.Item("CutomerChoikiName").ToString & Space(1))      '顧客住所３（地域名）
                        str_Address4 = Trim(rdOLEDB.Item("CutomerBanchi").ToString & Space(1))          '顧客住所４（番地）
                        str_Address5 = Trim(rdOLEDB.Item("CutomerBuillName").ToString & Space(1))       '顧客住所５（ビル名）
                        str_Address6 = Trim(rdOLEDB.Item("CutomerRoomNo").ToString & Space(1))          '顧客住所６（部屋番号）
                        str_TelNo = Trim(rdOLEDB.Item("CutomerTelNo").ToString & Space(1))              '顧客ＴＥＬ番号
                        str_TelInSide = Trim(rdOLEDB.Item("CutomerTel_InSideNo").ToString & Space(1))   '顧客ＴＥＬ内線番号
                        str_TelCell = Trim(rdOLEDB.Item("CutomerTel_CellNo").ToString & Space(1))       '顧客ＴＥＬ携帯番号

                        '20130305 E

                    Else

                        '請求先
                        If blnStart = True Then
                            ' The billing code is kept only when it is numeric, otherwise 0. It is
                            ' later written unquoted into BillingCd.
                            If IsNumeric(Trim(rdOLEDB.Item("BillingCd").ToString & "")) Then
                                str_CustCD = Trim(rdOLEDB.Item("BillingCd").ToString & "")           '請求コード
                            Else
                                str_CustCD = "0"
                            End If

                            '20130225 S
                            '文書中顧客（請求先マスタより）
                            str_CustNM = Trim(rdOLEDB.Item("BillingName").ToString & Space(1))                 '請求名
                            str_CustGP = Trim(rdOLEDB.Item("BillingGroupName").ToString & Space(1))            '請求グループ名
                            str_CustSF = Trim(rdOLEDB.Item("BillingStaffName").ToString & Space(1))            '請求担当者名
                            str_IncCusCT = Trim(rdOLEDB.Item("YobiNum2").ToString & Space(1))                               '請求員部区分
                            str_CustKN = Trim(rdOLEDB.Item("BillingrKana").ToString & Space(1))                '請求カナ
                            str_CustCT = Trim(rdOLEDB.Item("BillingCityCd").ToString & Space(1))               '請求自治体コード
                            str_Postno = Trim(rdOLEDB.Item("BillingPostNo").ToString & Space(1))               '請求郵便番号
                            str_Address1 = Trim(rdOLEDB.Item("BillingPrefName").ToString & Space(1))           '請求住所１（都道府県名）
                            str_Address2 = Trim(rdOLEDB.Item("BillingCityName").ToString & Space(1))           '請求住所２（市町村名）
                            str_Address3 = Trim(rdOLEDB.Item("BillingChoikiName").ToString & Space(1))         '請求住所３（地域名）
                            str_Address4 = Trim(rdOLEDB.Item("BillingBanchi").ToString & Space(1))             '請求住所４（番地）
                            str_Address5 = Trim(rdOLEDB.Item("BillingBuillName").ToString & Space(1))          '請求住所５（ビル名）
                            str_Address6 = Trim(rdOLEDB.Item("BillingRoomNo").ToString & Space(1))             '請求住所６（部屋番号）
                            str_TelNo = Trim(rdOLEDB.Item("BillingTelNo").ToString & Space(1))                 '請求ＴＥＬ番号
                            str_TelInSide = Trim(rdOLEDB.Item("BillingTel_InSideNo").ToString & Space(1))      '請求ＴＥＬ内線番号
                            str_TelCell = Trim(rdOLEDB.Item("BillingTel_CellNo").ToString & Space(1))          '請求ＴＥＬ携帯番号
                            '20130225 E

                        Else

                            '20130225 S
                            str_CustCD = "0"
                            ' Lookup path: starts from empty fields, asks
                            ' P_GetTransCustomerBillKubun for the billing customer code of
                            ' CustomerCd, and jumps to NO_BILLING_DRAW with everything blank when
                            ' the code is not numeric or is 0.
                            str_CustNM = ""                 '請求名
                            str_CustGP = ""                 '請求グループ名
                            str_CustSF = ""                 '請求担当者名
                            str_IncCusCT = ""               '請求員部区分
                            str_CustKN = ""                 '請求カナ
                            str_CustCT = ""                 '請求自治体コード
                            str_Postno = ""                 '請求郵便番号
                            str_Address1 = ""               '請求住所１（都道府県名）
                            str_Address2 = ""               '請求住所２（市町村名）
                            str_Address3 = ""               '請求住所３（地域名）
                            str_Address4 = ""               '請求住所４（番地）
                            str_Address5 = ""               '請求住所５（ビル名）
                            str_Address6 = ""               '請求住所６（部屋番号）
                            str_TelNo = ""                   '請求ＴＥＬ番号
                            str_TelInSide = ""               '請求ＴＥＬ内線番号
                            str_TelCell = ""                '請求ＴＥＬ携帯番号

                            str_temp = P_GetTransCustomerBillKubun(rdOLEDB.Item("CustomerCd").ToString, True, str_CustCD)

                            If IsNumeric(Trim(str_CustCD & Space(1))) = False Then
                                '請求先が存在しない場合
                                str_CustCD = "0"
                                GoTo NO_BILLING_DRAW
                            ElseIf str_CustCD = "0" Then
                                '請求区分に値が取得出来ない場合は表示しない
                                GoTo NO_BILLING_DRAW
                            End If

                            '請求先情報取得
                            str_temp = P_GetTransCustomer(str_CustCD, 2)

                            ' The billing customer record is a tab-separated string, and its
                            ' fields are taken only when it has at least twelve parts. Index 0 is
                            ' the name, 1 kana, 2 group, 3 staff, 5 city code and 6 postal code.
                            ' Indexes 16 and 17 are the first two address parts, 7 to 10 the rest,
                            ' 11 to 13 the phones and 18 the internal class.
                            If str_temp <> "" Then
                                strDat5 = str_temp.Split(vbTab)

                                If UBound(strDat5) > 10 Then
                                    str_CustNM = strDat5(0) & ""                ''請求書用顧客名称
                                    str_CustGP = strDat5(2) & ""                ''顧客グループ
                                    str_CustSF = strDat5(3) & ""              ''顧客担当者
                                    str_IncCusCT = strDat5(18) & ""  ''内部顧客区分
                                    str_CustKN = strDat5(1) & ""            ''顧客名カナ
                                    str_CustCT = strDat5(5) & ""                ''請求都道府県コード
                                    str_Postno = strDat5(6) & ""                '請求郵便番号
                                    str_Address1 = strDat5(16) & ""              '請求都道府県名
                                    str_Address2 = strDat5(17) & ""              '請求郡名
                                    str_Address3 = strDat5(7) & ""             '請求都道府県番地
                                    str_Address4 = strDat5(8) & ""                  '請求都道府県番地
                                    str_Address5 = strDat5(9) & ""                 '請求都道府県番地
                                    str_Address6 = strDat5(10) & ""               '請求都道府県番地
                                    str_TelNo = strDat5(11) & ""                  '顧客ＴＥＬ
                                    str_TelInSide = strDat5(12) & ""            '顧客ＴＥＬ内線
                                    str_TelCell = strDat5(13) & ""                '顧客携帯
                                End If
                            End If

                        End If

                    End If
' Both addressee paths meet here and share the same output steps from this point on.
NO_BILLING_DRAW:
                    '20130225 S
                    str_CustNM = str_CustNM.Replace(vbTab, Space(1))
                    str_CustGP = str_CustGP.Replace(vbTab, Space(1))
                    str_CustSF = str_CustSF.Replace(vbTab, Space(1))

                    ' The helper fills these 1-based arrays. When it returns True, an array is
                    ' written only if it holds exactly one element (UBound 1); any other count
                    ' gives an empty column. When it returns False, all elements from 1 up are
                    ' joined with tabs, so two name lines become "line1", tab, "line2".
                    ' Positionally, the first array fills CutomerName, str_CustKN fills
                    ' CustomerKana, the second array fills CustomerGroupName and the third fills
                    ' CustomerStaffName.
                    ReDim strName(0)
                    ReDim strKana(0)
                    ReDim strGroup(0)

                    If P_MakeTmpRptHANA4WP_SubCustName(str_CustNM, str_CustGP, str_CustSF, str_IncCusCT, _
                                    strName, strKana, strGroup) = True Then

                        If UBound(strName) = 1 Then
                            strValues = strValues & "'" & P_GetForDbSetString(strName(1)) & "', "
                        Else
                            strValues = strValues & "'', "
                        End If

                        strValues = strValues & "'" & P_GetForDbSetString(Trim(str_CustKN & Space(1))) & "', "

                        If UBound(strKana) = 1 Then
                            strValues = strValues & "'" & P_GetForDbSetString(strKana(1)) & "', "
                        Else
                            strValues = strValues & "'', "
                        End If

                        If UBound(strGroup) = 1 Then
                            strValues = strValues & "'" & P_GetForDbSetString(strGroup(1)) & "', "
                        Else
                            strValues = strValues & "'', "
                        End If

                    Else
                        '顧客名
                        str_temp = ""
                        If UBound(strName) > 0 Then
                            For intCnt1 = 1 To UBound(strName)
                                If intCnt1 = UBound(strName) Then
                                    str_temp = str_temp & strName(intCnt1)
                                Else
                                    str_temp = str_temp & strName(intCnt1) & vbTab
                                End If
                            Next
                        End If
                        strValues = strValues & "'" & P_GetForDbSetString(str_temp) & "', "

                        '顧客名カナ
                        strValues = strValues & "'" & P_GetForDbSetString(Trim(str_CustKN & Space(1))) & "', "

                        str_temp = ""
                        If UBound(strKana) > 0 Then
                            For intCnt1 = 1 To UBound(strKana)
                                If intCnt1 = UBound(strKana) Then
                                    str_temp = str_temp & strKana(intCnt1)
                                Else
                                    str_temp = str_temp & strKana(intCnt1) & vbTab
                                End If
                            Next
                        End If
                        strValues = strValues & "'" & P_GetForDbSetString(str_temp) & "', "

                        str_temp = ""
                        If UBound(strGroup) > 0 Then
                            For intCnt1 = 1 To UBound(strGroup)
                                If intCnt1 = UBound(strGroup) Then
                                    str_temp = str_temp & strGroup(intCnt1)
                                Else
                                    str_temp = str_temp & strGroup(intCnt1) & vbTab
                                End If
                            Next
                        End If
                        strValues = strValues & "'" & P_GetForDbSetString(str_temp) & "', "
                    End If
                    '20130225 S

                    '顧客自治体コード
                    strValues = strValues & "'" & str_CustCT & "', "

                    '顧客郵便番号
                    If Trim(str_Postno & "") <> "" Then
                        ' The postal code is written after a 〒 sign and P_GetPostNoFormat; a blank
                        ' code gives an empty column.
                        strValues = strValues & "'〒" & P_GetPostNoFormat(str_Postno) & "', "
                    Else
                        strValues = strValues & "'', "
                    End If

                    '顧客住所（都道府県～ビル部屋番号）
                    ReDim strDat5(0)
                    ' The six address parts are laid out by the helper, with the arguments 48 and
                    ' 5, into 1-based lines in strDat5. Exactly seven address columns are then
                    ' written, and any index beyond the returned lines gives an empty column.
                    intCnt1 = P_MakeTmpRptHANA4WP_SubCustAdress(str_Address1 _
                                                   , str_Address2 _
                                                   , str_Address3 _
                                                   , str_Address4 _
                                                   , str_Address5 _
                                                   , str_Address6 _
                                                   , 48, 5, strDat5)
                    For intCnt1 = 1 To 7
                        If intCnt1 <= UBound(strDat5) Then
                            strValues = strValues & "'" & P_GetForDbSetString(strDat5(intCnt1)) & "', "
                        Else
                            strValues = strValues & "'', "
                        End If
                    Next

                    '顧客連絡先
                    str_temp = ""

                    ' The contact line prefers the landline, with any extension after a hyphen,
                    ' and otherwise uses the mobile number; with neither, the column is empty.
                    If Trim(str_TelNo & Space(1)) <> "" Then

                        str_temp = "顧客連絡先:" & Trim(str_TelNo & Space(1))
                        If Trim(str_TelInSide & Space(1)) <> "" Then
                            str_temp = str_temp & "-" & Trim(str_TelInSide & Space(1))
                        End If

                    ElseIf Trim(str_TelCell & Space(1)) <> "" Then

                        str_temp = "顧客連絡先:" & Trim(str_TelCell & Space(1))

                    End If
                    strValues = strValues & "'" & P_GetForDbSetString(str_temp) & "', "

                    ' CodeView is "CD=" plus the six-digit customer code, extended with "-車CD="
                    ' and the six-digit car id when that id is numeric and nonzero.
                    str_temp = "CD=" & P_NumFormatVB(rdOLEDB.Item("CustomerCd").ToString, "000000")
                    If IsNumeric(Trim(rdOLEDB.Item("CustomerCarId").ToString & Space(1))) = True Then
                        If Int(Trim(rdOLEDB.Item("CustomerCarId").ToString & Space(1))) <> 0 Then
                            str_temp = str_temp & "-車CD=" & P_NumFormatVB(Trim(rdOLEDB.Item("CustomerCarId").ToString & Space(1)), "000000")
                        End If
                    End If
                    strValues = strValues & "'" & str_temp & "', "
                    If IsNumeric(Trim(rdOLEDB.Item("CustomerCarId").ToString & Space(1))) = True Then
                        If Int(Trim(rdOLEDB.Item("CustomerCarId").ToString & Space(1))) <> 0 Then
                            str_temp = str_temp & "-車CD=" & P_NumFormatVB(Trim(rdOLEDB.Item("CustomerCarId").ToString & Space(1)), "000000")
                        End If
                    End If
                    ' CustomerCarId goes in as a number without quotes.
                    strValues = strValues & rdOLEDB.Item("CustomerCarId").ToString & ", "

                    ' Notes are printed only when the selection form's notes option is set.
                    If PubBlnFrmSelectRptHHkBtnOutPutNotes = True Then
                        strValues = strValues & "'" & P_GetForDbSetString(rdOLEDB.Item("Notes").ToString) & "', "
                    Else
                        strValues = strValues & "'', "
                    End If

                    '担当者 20091214　追加

                    '見積受注管理.担当者ＣＤが０（マスタに存在しない事を意味する）の場合は担当者名を出力しない 20100302　追加
                    If rdOLEDB.Item("StaffCd").ToString <> "0" Then
                        strValues = strValues & "'" & P_GetForDbSetString(rdOLEDB.Item("StaffName").ToString) & "', "
                    Else
                        strValues = strValues & "'', "

                    End If

                    strValues = strValues & rdOLEDB.Item("StaffCd").ToString & ", "
                    ' Totals are stored as text with thousands separators. The misc-cost total is
                    ' the sum of TotalSonota, TotalZeiHoken and TotalNebiki, so 2000, 1500 and
                    ' -500 give "3,000".
                    strValues = strValues & "'" & P_NumFormatVB(rdOLEDB.Item("TotalBuhin").ToString, "#,##0") & "', "              '部品計
                    strValues = strValues & "'" & P_NumFormatVB(rdOLEDB.Item("TotalGijutsu").ToString, "#,##0") & "', "           '工賃計
                    strValues = strValues & "'" & P_NumFormatVB(CStr(CDbl(rdOLEDB.Item("TotalSonota").ToString) + _
                                                                CDbl(rdOLEDB.Item("TotalZeiHoken").ToString) + _
                                                                CDbl(rdOLEDB.Item("TotalNebiki").ToString)), "#,##0") & "', "           '諸費用計
                    ' TaxKbn "0" selects the external-tax label and any other value the
                    ' included-tax label. The rate appears in parentheses only when it is present
                    ' and not 0, so a rate of 10 adds "(10%)".
                    If rdOLEDB.Item("TaxKbn").ToString = "0" Then
                        If rdOLEDB.Item("TaxRitsu").ToString <> "" And rdOLEDB.Item("TaxRitsu").ToString <> "0" Then
                            strValues = strValues & "'消費税等(" & rdOLEDB.Item("TaxRitsu").ToString & "%)', "  '消費税情報
                        Else
                            strValues = strValues & "'消費税等', "  '消費税情報
                        End If
                    Else
                        If rdOLEDB.Item("TaxRitsu").ToString <> "" And rdOLEDB.Item("TaxRitsu").ToString <> "0" Then
                            strValues = strValues & "'内消費税等(" & rdOLEDB.Item("TaxRitsu").ToString & "%)', "  '消費税情報
                        Else
                            strValues = strValues & "'内消費税等', "  '消費税情報
                        End If
                    End If
                    strValues = strValues & "'" & P_NumFormatVB(rdOLEDB.Item("TotalKazeiTaishoGaku").ToString, "#,##0") & "', "    '課税対象額
                    strValues = strValues & "'" & P_NumFormatVB(rdOLEDB.Item("TotalHikazeiTaishoGaku").ToString, "#,##0") & "', "  '非課税対象額
                    strValues = strValues & "'" & P_NumFormatVB(rdOLEDB.Item("TotalTaxGaku").ToString, "#,##0") & "', "           '消費税金額

                    '入金額
                    If IsNumeric(Trim(rdOLEDB.Item("TotalNyukinGaku").ToString & "")) = True Then
                        ' When the payment amount is numeric and nonzero, TotalMoney shows the
                        ' remaining balance, so a total of 10800 with a payment of 3000 gives
                        ' "\7,800-". Otherwise the full total is shown in the same "\...-" form.
                        If Trim(rdOLEDB.Item("TotalNyukinGaku").ToString & "") <> 0 Then

                            '入金額が存在する場合は差引請求金額
                            If IsNumeric(Trim(rdOLEDB.Item("TotalGokeiGaku").ToString & "")) = True Then
                                strValues = strValues & "'\" & P_NumFormatVB(Trim(rdOLEDB.Item("TotalGokeiGaku").ToString & "") - _
                                                                     Trim(rdOLEDB.Item("TotalNyukinGaku").ToString & ""), "#,##0") & "-', "
                            Else
                                strValues = strValues & "'\" & P_NumFormatVB(rdOLEDB.Item("TotalGokeiGaku").ToString, "#,##0") & "-', "
                            End If
                            '今回入金額()に表示
                            strOutSmall = P_NumFormatVB(rdOLEDB.Item("TotalNyukinGaku").ToString, "#,##0")
                        Else
                            strValues = strValues & "'\" & P_NumFormatVB(rdOLEDB.Item("TotalGokeiGaku").ToString, "#,##0") & "-', "
                            strOutSmall = ""
                        End If

                    Else
                        strValues = strValues & "'\" & P_NumFormatVB(rdOLEDB.Item("TotalGokeiGaku").ToString, "#,##0") & "-', "

                        strOutSmall = ""
                    End If

                    ' Own-company data is the newest record from P_JishaJohoReadNewest, split on
                    ' tabs. Indexes 10 to 15 feed the transfer lines, 0 and 1 the names, 2 the
                    ' postal code and 3 to 6 the address. Indexes 7 and 8 give phone and fax, 16
                    ' the top info text, 17 the transfer comment and 18 the YobiMemo2 text.
                    strJishaInfo = P_JishaJohoReadNewest()
                    strDat5 = strJishaInfo.Split(vbTab)
                    ' The first transfer column is a fixed heading. The next four transfer columns
                    ' and the two name columns are written with a leading space.
                    strValues = strValues & "'" & "(お振込先)" & "', "
                    strValues = strValues & "' " & P_GetForDbSetString(strDat5(10) & Space(1) & strDat5(11)) & "', "
                    strValues = strValues & "' " & P_GetForDbSetString(strDat5(12) & Space(1) & strDat5(13)) & "', "
                    strValues = strValues & "' " & P_GetForDbSetString(strDat5(14)) & "', "
                    strValues = strValues & "' " & P_GetForDbSetString(strDat5(15)) & "', "
                    strValues = strValues & "' " & P_GetForDbSetString(strDat5(0)) & "', "
                    strValues = strValues & "' " & P_GetForDbSetString(strDat5(1)) & "', "
                    strValues = strValues & "'〒" & P_GetPostNoFormat(strDat5(2)) & "', "
                    ' The address is fitted into three columns of up to 24 characters. All four
                    ' parts go on one line if short enough. Otherwise parts 3 to 5 form line one,
                    ' and part 6 is padded on the left with full-width spaces, cut to the
                    ' rightmost 23 characters, and placed on line two. Failing that, parts 3 and
                    ' 4, part 5 and part 6 take one line each. Example: parts of 10, 8, 5 and 6
                    ' characters (29) fail the first test, the first three (23) pass, and the last
                    ' part gets 17 full-width spaces before it.
                    strJishaInfo = strDat5(3) & strDat5(4) & strDat5(5) & strDat5(6)
                    If strJishaInfo.Length <= 24 Then
                        strValues = strValues & "'" & P_GetForDbSetString(strJishaInfo) & "', "
                        strValues = strValues & "'" & "" & "', "
                        strValues = strValues & "'" & "" & "', "
                    Else
                        strJishaInfo = strDat5(3) & strDat5(4) & strDat5(5)
                        If strJishaInfo.Length <= 24 Then
                            strValues = strValues & "'" & P_GetForDbSetString(strJishaInfo) & "', "
                            strJishaInfo = P_GetStringRight(StrConv(Space(24), vbWide) & strDat5(6), 23)
                            strValues = strValues & "'" & P_GetForDbSetString(strJishaInfo) & "', "
                            strValues = strValues & "'" & "" & "', "
                        Else
                            strValues = strValues & "'" & P_GetForDbSetString(strDat5(3) & strDat5(4)) & "', "
                            strValues = strValues & "'" & P_GetForDbSetString(strDat5(5)) & "', "
                            strValues = strValues & "'" & P_GetForDbSetString(strDat5(6)) & "', "
                        End If
                    End If


                    ' JishaTelFax joins parts 7 and 8 with a space, and UserNmTopInfo takes part
                    ' 16. BillingCd receives str_CustCD, which is 0 unless the billing side
                    ' produced a numeric code.
                    strValues = strValues & "'" & P_GetForDbSetString(strDat5(7) & Space(1) & strDat5(8)) & "', "
                    strValues = strValues & "'" & P_GetForDbSetString(strDat5(16)) & "', "
                    strValues = strValues & "'" & P_TransComboConst_HanbaiKbn(rdOLEDB.Item("HanbaiKbn").ToString) & "', "
                    strValues = strValues & "" & str_CustCD & ", "
                    ' YobiMemo0 holds the encoded date plus print method "2" when
                    ' PubStrBeforePrintCheckDate is a date, and is empty otherwise.
                    strJishaInfo = ""
                    '_/_改ページ前で出力する前回請求日をＣＨＥＣＫし印刷方法を２にする
                    If IsDate(PubStrBeforePrintCheckDate) = True Then
                        PubStrBeforePrintCheckDate = P_DateFormat2(PubStrBeforePrintCheckDate, 0)
                        strJishaInfo = PubStrBeforePrintCheckDate & vbTab & "2"
                        strJishaInfo = P_StringEncode(strJishaInfo)
                    End If
                    strValues = strValues & "'" & strJishaInfo & "', "

                    ' YobiMemo1 repeats the payment amount, and is empty when the amount is zero
                    ' or not numeric.
                    If IsNumeric(Trim(rdOLEDB.Item("TotalNyukinGaku").ToString & "")) = True Then
                        If Trim(rdOLEDB.Item("TotalNyukinGaku").ToString & "") <> 0 Then
                            strValues = strValues & "'" & P_NumFormatVB(rdOLEDB.Item("TotalNyukinGaku").ToString, "#,##0") & "', "
                        Else
                            strValues = strValues & "'', "
                        End If
                    Else
                        strValues = strValues & "'', "
                    End If

                    '保険者名称
                    If UBound(strDat5) >= 18 Then
                        ' YobiMemo2 takes part 18 only when the own-company record has that many
                        ' fields.
                        strValues = strValues & "' " & P_GetForDbSetString(strDat5(18)) & "', "
                    Else
                        strValues = strValues & "'', "
                    End If
                    '書式
                    strValues = strValues & "'', "
                    ' YobiMemo3 through YobiMemo9 are written as empty strings, seven values
                    ' counting the one just above.
                    strValues = strValues & "'', "
                    strValues = strValues & "'', "
                    strValues = strValues & "'', "
                    strValues = strValues & "'', "

                    strValues = strValues & "'', "
                    strValues = strValues & "'', "

                    ' IkkatsuZenkai through IkkatsuSeikyu are always 0 in this report.
                    strValues = strValues & "0, "
                    strValues = strValues & "0, "
                    strValues = strValues & "0, "
                    strValues = strValues & "0, "
                    strValues = strValues & "0, "

                    '課税区分
                    If IsNumeric(Trim(rdOLEDB.Item("TaxRitsu").ToString & "")) = True Then
                        ' The tax fields are unquoted numbers: the rate (0 when not numeric),
                        ' TaxKbn reduced to 0 or 1, and the rounding code (0 when not numeric).
                        strValues = strValues & Trim(rdOLEDB.Item("TaxRitsu").ToString & "") & ", "
                    Else
                        strValues = strValues & "0, "
                    End If
                    If rdOLEDB.Item("TaxKbn").ToString = "0" Then
                        strValues = strValues & "0, "
                    Else
                        strValues = strValues & "1, "
                    End If
                    If IsNumeric(Trim(rdOLEDB.Item("TaxHasuShori").ToString & "")) = True Then
                        strValues = strValues & Trim(rdOLEDB.Item("TaxHasuShori").ToString & "") & ", "
                    Else
                        strValues = strValues & "0, "
                    End If

                    ' YobiMemoA carries transfer comment part 17 only when InBlnFurikomiComent is
                    ' True.
                    If InBlnFurikomiComent = True Then
                        strValues = strValues & "'" & P_GetForDbSetString(strDat5(17)) & "', "
                    Else
                        strValues = strValues & "'', "
                    End If

                    ' YobiMemoB through YobiMemoJ stay empty. The last value has no trailing
                    ' comma, because the closing parenthesis follows it.
                    strValues = strValues & "'', "
                    strValues = strValues & "'', "
                    strValues = strValues & "'', "
                    strValues = strValues & "'', "
                    strValues = strValues & "'', "

                    strValues = strValues & "'', "
                    strValues = strValues & "'', "
                    strValues = strValues & "'', "
                    strValues = strValues & "'' "

                    strValues = strValues & ") "
                End If

                ' For types 101 to 104, the free text in YobiText1 is wrapped and emitted as
                ' detail lines before the first product, with block and key 0 and empty price,
                ' quantity and unit fields.
                If (InIntTypeMode = 101 Or _
                    InIntTypeMode = 102 Or _
                    InIntTypeMode = 103 Or _
                    InIntTypeMode = 104) And _
                    Trim(rdOLEDB.Item("YobiText1").ToString & Space(1)) <> "" And _
                    intLoopCount = 1 Then

                    str_temp = rdOLEDB.Item("YobiText1").ToString & ""
                    intcnt = 0
                    ReDim strDat5(intcnt)

                    P_MakeTmpRptHANA4WP_SubLine(str_temp, dblHeight, strDat5, intcnt)

                    '明細レイアウト印刷処理
                    P_MakeTmpRptHANA4WP_SubMeisai(strDat5, InIntTypeMode, Int(rdOLEDB.Item("OrderNo").ToString), 0, 0, "", "", 0, 0, 0, 0, "", 0, "", intOkCounter, _
                                               intMaxSide, intDataCount, intLineMax)
                End If

                ' The product text starts with the product key in parentheses only when the
                ' selection form's code option is set.
                If PubBlnFrmSelectRptHHkBtnOutPutCode = True Then
                    str_temp = "(" & rdOLEDB.Item("MfShohinIdKey").ToString & ")" & _
                               rdOLEDB.Item("HINMEI").ToString & ""
                Else
                    str_temp = rdOLEDB.Item("HINMEI").ToString & ""
                End If
                intcnt = 0
                ReDim strDat5(intcnt)

                ' SubLine splits the text by dblHeight into strDat5 with the count in intcnt.
                ' SubMeisai then turns those lines, together with price, decimals, quantity, unit,
                ' total and tax class, into ObjstrDat2 rows and advances the page counters read
                ' after the loop.
                P_MakeTmpRptHANA4WP_SubLine(str_temp, dblHeight, strDat5, intcnt)

                '明細レイアウト印刷処理
                P_MakeTmpRptHANA4WP_SubMeisai(strDat5, InIntTypeMode, Int(rdOLEDB.Item("OrderNo").ToString), Int(rdOLEDB.Item("BlcNo").ToString), Int(rdOLEDB.Item("MfShohinIdKey").ToString), rdOLEDB.Item("Grp1").ToString, rdOLEDB.Item("Grp2").ToString, _
                                        rdOLEDB.Item("PRICE").ToString, _
                                        Int(rdOLEDB.Item("MeisaiTankaShosu").ToString), _
                                        rdOLEDB.Item("Suryo").ToString, Int(rdOLEDB.Item("MAX_SHOSU").ToString), rdOLEDB.Item("UNIT_NM").ToString, rdOLEDB.Item("TotalPRICE").ToString, _
                                        rdOLEDB.Item("KazeiKbn").ToString, intOkCounter, _
                                        intMaxSide, intDataCount, intLineMax)

            End If
        End While

        'データリーダー閉じる

        rdOLEDB.Close()

        'コマンド閉じる

        cmdOLEDB2.Dispose()
        'マスタが１件も無い場合
        If intLoopCount = 0 Then

            ' With no joined rows nothing is inserted and the function returns False; the
            ' temporary database is closed only if it was opened here.
            s_msgbox_msg = "このデータには有効な明細データがありません。" _
                           & " 処理を中止します。"
            s_msgbox_kbn = "S"
            s_msgbox_rtn = 1
            S_MsgBox(s_msgbox_msg, s_msgbox_kbn, s_msgbox_rtn)
            If blnConnectionOpen = True Then
                S_JetMdbCloseTempMdb1()
            End If

        Else
            '2009/01/07

            If intMaxSide > 1 Then
                ' Blank rows fill out the last page. With 33 rows per page, two pages and 50
                ' generated rows give 33 + 33 - 50 = 16 blank rows, and one page with 10 rows
                ' gives 23. When the result is zero or negative, the loop does not run.
                intOkOkCount = (1 * intCutomerPage + (intMaxSide - 1) * intLineMax) - ObjintDat2Cnt
            Else
                intOkOkCount = (intMaxSide * intCutomerPage) - ObjintDat2Cnt
            End If


            '空データ書込
            For intOkCounter = 1 To intOkOkCount
                ' Each blank row continues BlcNo from intDataCount and BlcNoSub from the row
                ' index. It writes 0 for the product key and twelve empty strings, then sets Pages
                ' to the last page.
                intDataCount = intDataCount + 1                         'インクリメント
                ObjintDat2Cnt = ObjintDat2Cnt + 1                       '出力データを１つ増やす
                ReDim Preserve ObjstrDat2(ObjintDat2Cnt)                 '作業用配列で１次元帯数を再定義
                ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & InIntOrderNo & ", "
                ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & intDataCount & ", "
                ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & ObjintDat2Cnt & ", "
                ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "0, "
                ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "'', "
                ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "'', "
                ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "'', "
                ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "'', "
                ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "'', "
                ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "'', "
                ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "'', "
                ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "'', "
                ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "'', "
                ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "'', "
                ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "'', "
                ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "'', "

                ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & intMaxSide & ", "

            Next
            '2009/01/07
            For intOkCounter = 1 To UBound(ObjstrDat2)
                ' Every row, generated or blank, is closed here with MaxPages, so rows built by
                ' SubMeisai must end with their Pages value and a trailing comma.
                ObjstrDat2(intOkCounter) = ObjstrDat2(intOkCounter) & intMaxSide & ") "

            Next

            ' The summary and detail inserts share one transaction on the temporary connection, so
            ' the report tables receive either all of this run's rows or none.
            cnTrans = PubCnectTemp1.BeginTransaction(IsolationLevel.ReadCommitted)

            intOkOkOkCount = 0
            intOkOkCount = 0

            ' The summary row is inserted first, from the column list and the value list built on
            ' the first read row.
            cmd = New System.Data.OleDb.OleDbCommand("" & strInsSQL & strValues, PubCnectTemp1)
            cmd.Transaction = cnTrans
            cmd.ExecuteNonQuery()
            cmd.Dispose()

            intOkOkCount = intOkOkCount + 1
            If intOkOkOkCount = 0 Then
                '20090105追加見出しについては先頭のみ挿入するようにする
                For intOkCounter = 1 To UBound(ObjstrDat2)
                    ' Detail entries are inserted from index 1 on, and blank entries are skipped,
                    ' so the empty index 0 is never sent.
                    If Trim(ObjstrDat2(intOkCounter) & Space(1)) <> "" Then
                        'SQL実行・読み込み開始
                        cmd = New System.Data.OleDb.OleDbCommand("" & strSubInsSQL & ObjstrDat2(intOkCounter), PubCnectTemp1)
                        cmd.Transaction = cnTrans
                        'SQL発行
                        cmd.ExecuteNonQuery()
                        cmd.Dispose()
                        intOkOkCount = intOkOkCount + 1

                    End If
                Next
            End If

            ' intOkOkCount counts executed inserts; the summary row alone makes it positive, so
            ' the normal path commits and sets the success flag.
            If intOkOkOkCount > 0 Then
                Call cnTrans.Rollback()
            ElseIf intOkOkCount > 0 Then
                Call cnTrans.Commit()
                blnDBPutFlg = True
            End If

            '一時ＭＤＢクローズ
            If blnConnectionOpen = True Then
                ' The temporary database is closed only when this function opened it; a
                ' caller-opened connection is left open.
                S_JetMdbCloseTempMdb1()
            End If
        End If
        Catch
            ' On error, a transaction still bound to a connection is rolled back; after a commit
            ' or rollback it no longer is, so it is skipped. The database is closed if it was
            ' opened here, and the exception is rethrown to the caller.
            If cnTrans IsNot Nothing AndAlso cnTrans.Connection IsNot Nothing Then
                cnTrans.Rollback()
            End If
            If blnConnectionOpen = True Then
                S_JetMdbCloseTempMdb1()
            End If
            Throw
        Finally
            ' The Finally block releases the insert command, the reader and the read command on
            ' every exit, including the error path.
            If cmd IsNot Nothing Then
                cmd.Dispose()
            End If
            If rdOLEDB IsNot Nothing AndAlso Not rdOLEDB.IsClosed Then
                rdOLEDB.Close()
            End If
            If cmdOLEDB2 IsNot Nothing Then
                cmdOLEDB2.Dispose()
            End If
        End Try

' Early jumps land here with blnDBPutFlg still False.
PROC_EXIT:

        ' The result is whatever blnDBPutFlg holds, which overrides the False set at entry; only a
        ' committed transaction yields True.
        P_MakeTmpRptHANA4WP = blnDBPutFlg

    End Function

End Module
