' Builds the printable rows for one order into the temp tables TmpRptHANA4WPMain and
' TmpRptHANA4WPSub, and returns True only when every insert has been committed. The type mode
' first picks the source table pair, the lines per page and the printable line width. The joined
' order rows are then read in block order: the first row alone supplies the single header row, and
' each row's item text is wrapped to the width and handed to P_MakeTmpRptHANA4WP_SubMeisai
' together with the page counters. The detail buffer ObjstrDat2 and its count ObjintDat2Cnt, reset
' here, are then padded to whole pages, closed with the total page count and inserted with the
' header in one transaction on the temp connection. The temp database is opened when needed and
' closed again only if this call opened it, and PubStrBeforePrintCheckDate is left holding the
' printed date.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports System.Data.OleDb
Imports ActiveReports

Partial Module ComMjMakeTemp

    '********************************************************************************
    '*    機能　：　一時テーブル作成()
    '*    　　　　（見積書）
    '*    返り値：　True=作成成功
    '********************************************************************************

    Public Function xP_MakeTmpRptHANA4WP_Old2( _
        ByVal InIntOrderNo As Integer, _
        ByVal InIntDateMode As Integer, _
       ByVal InIntTypeMode As Integer, _
          ByVal InIntModeAtena As Integer, _
       ByVal InBlnTempDelete As Boolean, _
       ByVal InBlnFurikomiComent As Boolean _
         ) As Boolean

        ' Set only when this call opens the first temp database, so every exit path closes it only
        ' in that case and leaves a connection the caller already had open untouched.
        Dim R_BlnTmpMdb1Kokai As Boolean
        Dim R_IntPageCnt As Integer
        Dim R_Blnvalue As Boolean
        Dim R_BlnAtenaFurikomi As Boolean = False
        Dim R_Possible As Boolean
        Dim R_BlnTatePosition As Boolean
        Dim R_CmdOLE As System.Data.OleDb.OleDbCommand
        Dim R_CmdOLEWrite As System.Data.OleDb.OleDbCommand
        Dim R_DblRet As Double
        ' Printable width of one detail line, compared with the measured text width in the
        ' wrapping loop; 410, 372 or 360 depending on the type mode.
        Dim R_DblLineCountMaxPhysical As Double
        Dim R_CmbDataReader As System.Data.OleDb.OleDbDataReader
        Dim R_DatePrint As Date
        Dim R_MojiCopy As Integer
        Dim R_Si2 As Integer
        Dim R_IntPagesTotal As Integer
        Dim R_Si As Integer
        Dim R_IntErr As Integer
        Dim R_Si3 As Integer
        Dim R_Cnt As Integer
        Dim R_IntRecordCnt As Integer
        Dim R_Moji As Integer
        Dim R_MojiTotal As Integer
        Dim R_Si2Cnt As Integer
        ' Detail lines per page; multiplied by R_IntPages after reading to work out how many blank
        ' rows fill the last page.
        Dim R_IntPagesMaxLine As Integer
        Dim R_IntRecordCntSub As Integer
        Dim R_IntPages As Integer
        Dim R_Si4 As Integer
        Dim R_StrKokyakuCd As String
        Dim R_StrCustomerName2 As String
        Dim R_StrCustomerKana As String
        Dim R_StrCustomerStaffName As String
        Dim R_StrCutomerBanchi As String
        Dim R_StrCutomerBuillName As String
        Dim R_StrCutomerChoikiName As String
        Dim R_StrCutomerCityCd As String
        Dim R_StrCutomerCityName As String
        Dim R_StrCustomerName1 As String
        Dim R_StrCutomerPostNo As String
        Dim R_StrCutomerPrefName As String
        Dim R_StrCutomerRoomNo As String
        Dim R_StrCutomerTelCellNO As String
        Dim R_StrCutomerTelInSideNo As String
        Dim R_StrCutomerTelNo As String
        Dim R_StrSqlValues As String
        Dim R_StrFrom As String
        Dim R_StrSqlColumns As String
        Dim R_StrSqlColumns2 As String
        Dim R_StrKbnCustomer As String
        Dim R_StrSqlOrder As String
        ' Item text of the current row split at carriage returns, one element per source line.
        Dim R_StrLines() As String
        Dim R_StrSqlSelect As String
        Dim R_StrTblMain As String
        Dim R_StrTblMember As String
        ' Wrapped pieces of the current row's item text, one element per printed line, passed
        ' whole to P_MakeTmpRptHANA4WP_SubMeisai.
        Dim R_StrDat() As String
        Dim R_StrTmp2() As String
        ' Tab-separated fields from P_JishaJohoReadNewest; indexes 0 to 17 are read below, so a
        ' record with fewer than 18 fields raises an exception inside the Try.
        Dim R_StrJishaNewestInfo() As String
        Dim R_StrWhere As String
        Dim R_StrWork As String
        ' Transaction on PubCnectTemp1 that holds the header insert and all detail inserts
        ' together.
        Dim R_tranDat4 As System.Data.OleDb.OleDbTransaction
        Dim R_BlnExitSub As Boolean
        Dim R_IntReportModeAssy As Integer

        R_BlnAtenaFurikomi = True

        ' Each type mode fixes the table pair, lines per page and width; for example mode 122
        ' reads TblDtOrderHanMain/TblDtOrderHanMember with 41 lines of width 372, while a mode
        ' such as 5 falls to Case Else and reads TblDtOrderMain/TblDtOrderMember with
        ' ObjCnMaxLineSeibi lines of width 360.
        Select Case InIntTypeMode
            Case 11, 21, 31
                R_IntPagesMaxLine = ObjCnMaxLineIppan
                R_StrTblMain = "TblDtOrderMain"
                R_StrTblMember = "TblDtOrderMember"
                R_DblLineCountMaxPhysical = 410
            Case 101, 102, 103, 104

                ' For modes 101 to 104 the page length comes from margine.ini, in the section
                ' named ObjCnAppKeyHaed plus the mode (for example mode 103 reads the section for
                ' "103"), under key ObjCnKeyRptType; a missing value defaults to "0" and gives 33
                ' lines, any other value gives 28.
                If P_IniRead(PubStrCurrentPath + "margine.ini", ObjCnAppKeyHaed + InIntTypeMode.ToString, ObjCnKeyRptType, "0") = "0" Then
                    R_IntPagesMaxLine = 33  '標準
                Else
                    R_IntPagesMaxLine = 28
                End If

                R_StrTblMain = "TblDtOrderHanMain"
                R_StrTblMember = "TblDtOrderHanMember"
                R_DblLineCountMaxPhysical = 410
            Case 121, 122, 124
                R_IntPagesMaxLine = 41
                R_StrTblMain = "TblDtOrderHanMain"
                R_StrTblMember = "TblDtOrderHanMember"
                R_DblLineCountMaxPhysical = 372
            Case Else
                R_IntPagesMaxLine = ObjCnMaxLineSeibi
                R_StrTblMain = "TblDtOrderMain"
                R_StrTblMember = "TblDtOrderMember"
                R_DblLineCountMaxPhysical = 360
        End Select

        '一時Mdbオープン
        If PubBlnOpenModeTemp1 = False Then
            ' Recorded before the open is tried, so the close calls further down pair with this
            ' open.
            R_BlnTmpMdb1Kokai = True
            ' On open failure the ComFrmGetStringWIdth form is closed and the function returns
            ' False without touching either temp table.
            If P_JetMdbOpenTempMdb1() = False Then
                S_MsgBox("データベースオープンエラー TEMP1" & vbCrLf & PubStrTmpFullName1, "S", 1)
                My.Forms.ComFrmGetStringWIdth.Close()
                GoTo Inta
            End If
        End If

        R_Blnvalue = False
        ' When InBlnTempDelete is False the rows already in both temp tables stay and the new rows
        ' are added to them.
        If InBlnTempDelete Then
            ' Main is cleared before Sub; a failure in either returns False after closing the temp
            ' database if it was opened here, so a failed Sub delete leaves Main already emptied.
            If P_JetTempMdb1TableDelete("TmpRptHANA4WPMain") = False Then
                S_MsgBox("TmpRptHANA4WPMain DELETE 失敗 処理を中止します。", "S", 1)
                If R_BlnTmpMdb1Kokai Then
                    S_JetMdbCloseTempMdb1()
                End If
                GoTo Inta
            End If
            If P_JetTempMdb1TableDelete("TmpRptHANA4WPSub") = False Then
                S_MsgBox("TmpRptHANA4WPSub DELETE 失敗 処理を中止します。", "S", 1)
                If R_BlnTmpMdb1Kokai Then
                    S_JetMdbCloseTempMdb1()
                End If
                GoTo Inta
            End If

        End If

        R_DatePrint = Now

        ' Member columns describe one item line each, main columns carry the order header with
        ' both a customer and a billing address set; both table names come from the Select Case,
        ' hence the prefix on every column.
        R_StrSqlSelect = "SELECT "
        R_StrSqlSelect &= R_StrTblMember
        R_StrSqlSelect &= ".OrderNo, "
        R_StrSqlSelect &= R_StrTblMember
        R_StrSqlSelect &= ".BlcNo, "
        R_StrSqlSelect &= R_StrTblMember
        R_StrSqlSelect &= ".MfShohinIdKey, "
        R_StrSqlSelect &= R_StrTblMember
        R_StrSqlSelect &= ".Grp1, "
        R_StrSqlSelect &= R_StrTblMember
        R_StrSqlSelect &= ".Grp2, "
        R_StrSqlSelect &= R_StrTblMember
        R_StrSqlSelect &= ".HINMEI, "
        R_StrSqlSelect &= R_StrTblMember
        R_StrSqlSelect &= ".PRICE, "
        R_StrSqlSelect &= R_StrTblMember
        R_StrSqlSelect &= ".Suryo, "
        R_StrSqlSelect &= R_StrTblMember
        R_StrSqlSelect &= ".TotalPRICE, "
        R_StrSqlSelect &= R_StrTblMember
        R_StrSqlSelect &= ".UNIT_NM, "
        R_StrSqlSelect &= R_StrTblMember
        R_StrSqlSelect &= ".MAX_SHOSU, "
        R_StrSqlSelect &= R_StrTblMember
        R_StrSqlSelect &= ".KazeiKbn, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".DateEstimate, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".DatePrintEstimate, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".DateOrder, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".DateSeikyu, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".DateSaled, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".DatePrintNohinsho, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".DatePrintSeikyusho,"
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".DateNoki,"
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".ReportType, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".TotalGokeiGaku, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".TotalZeinukiGaku, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".TotalKazeiTaishoGaku, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".TotalHikazeiTaishoGaku, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".TaxRitsu, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".TaxKbn, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".TaxHasuShori, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".TotalTaxGaku, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".TotalGijutsu, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".TotalBuhin, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".TotalSonota, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".TotalZeiHoken, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".TotalNebiki, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".TotalGenka, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".CarName, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".CarKindNm, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".GradeType, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".Katashiki, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".RikuunKyoku, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".NumPlateNum1, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".NumPlateKigo, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".NumPlateNum2, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".ShadaiBango, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".SokoKyori, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".KatashikiNo, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".RuibetsuNo, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".ShonenGengo, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".ShonenNen, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".ShonenTuki, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".DateShaken, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".GendokiKatashiki, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".DateToroku, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".CustomerCd, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".CutomerName, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".CustomerKana, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".CustomerGroupName, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".CustomerStaffName, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".CutomerCityCd, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".CutomerPostNo, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".CutomerPrefName, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".CutomerCityName, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".CutomerChoikiName, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".CutomerBanchi, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".CutomerBuillName, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".CutomerRoomNo, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".CutomerTelNo, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".CutomerTel_InSideNo, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".CutomerTel_CellNo, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".CutomerTel_FaxNo, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".CustomerCarId, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".KbnCustomer, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".Notes, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".StaffName, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".StaffCd, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".YushoMushoKbn, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".DatePrintShijisho, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".BillKubun, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".BlanchNo, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".BillingCd, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".BillingName, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".BillingrKana, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".BillingGroupName, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".BillingStaffName, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".BillingCityCd, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".BillingPostNo, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".BillingPrefName, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".BillingCityName, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".BillingChoikiName, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".BillingBanchi, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".BillingBuillName, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".BillingRoomNo, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".BillingTelNo, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".BillingTel_InSideNo, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".BillingTel_CellNo, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".Tel_FaxNo, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".MeisaiTankaShosu, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".HanbaiKbn, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".YobiNum1, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".YobiNum2, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".YobiText1, "
        R_StrSqlSelect &= R_StrTblMain
        R_StrSqlSelect &= ".DeleteFlg "

        ' The member table drives the join, so an order without member rows returns no rows, which
        ' the R_Cnt = 0 check after the loop reports.
        R_StrFrom = "FROM "
        R_StrFrom &= R_StrTblMember
        R_StrFrom &= " LEFT JOIN "
        R_StrFrom &= R_StrTblMain
        R_StrFrom &= " ON "
        R_StrFrom &= R_StrTblMember
        R_StrFrom &= ".OrderNo = "
        R_StrFrom &= R_StrTblMain
        R_StrFrom &= ".OrderNo "

        ' InIntOrderNo is an Integer, so it goes into the SQL text without quotes.
        R_StrWhere = "WHERE ("
        R_StrWhere &= R_StrTblMember
        R_StrWhere &= ".OrderNo="
        R_StrWhere &= InIntOrderNo
        R_StrWhere &= ") "

        ' Rows come back in BlcNo order, which is the order the detail lines are built and printed
        ' in.
        R_StrSqlOrder = "ORDER BY "
        R_StrSqlOrder &= R_StrTblMember
        R_StrSqlOrder &= ".BlcNo, "
        R_StrSqlOrder &= R_StrTblMember
        R_StrSqlOrder &= ".OrderNo; "

        R_StrSqlSelect &= R_StrFrom & R_StrWhere & R_StrSqlOrder

        ' Reading uses PubCnDat while every write later goes through PubCnectTemp1, so the reader
        ' and the write transaction are on separate connections.
        R_CmdOLE = New System.Data.OleDb.OleDbCommand(R_StrSqlSelect, PubCnDat)
        R_CmbDataReader = R_CmdOLE.ExecuteReader()

        ' Column list of the single header row; R_StrSqlValues is appended in exactly this order,
        ' so adding, removing or moving a column needs the matching value moved the same way.
        R_StrSqlColumns = "INSERT INTO TmpRptHANA4WPMain"
        R_StrSqlColumns &= " ("
        R_StrSqlColumns &= "OrderNo, "
        R_StrSqlColumns &= "TopRight1, "
        R_StrSqlColumns &= "TopRight2, "
        R_StrSqlColumns &= "CarNameCarKindNm, "
        R_StrSqlColumns &= "GradeType, "
        R_StrSqlColumns &= "Katashiki, "
        R_StrSqlColumns &= "TorokuNo, "                             '登録番号
        R_StrSqlColumns &= "ShadaiBango, "                             '車台番号
        R_StrSqlColumns &= "SokoKyori, "                             '走行距離
        R_StrSqlColumns &= "KatashikiRuibetsuNo, "          '型式・類別番号
        R_StrSqlColumns &= "ShonenTorokuGEEMM, "
        R_StrSqlColumns &= "DateShaken, "                              '車検期限年月日
        R_StrSqlColumns &= "GendokiKatashiki, "                     '原動機型式
        R_StrSqlColumns &= "DateToroku, "
        R_StrSqlColumns &= "CustomerCd, "                   '顧客No
        R_StrSqlColumns &= "CutomerName, "                      '氏名
        R_StrSqlColumns &= "CustomerKana, "
        R_StrSqlColumns &= "CustomerGroupName, "
        R_StrSqlColumns &= "CustomerStaffName, "
        R_StrSqlColumns &= "CutomerCityCd, "
        R_StrSqlColumns &= "CutomerPostNo, "         '郵便番号
        R_StrSqlColumns &= "CutomerAddress1, "           '住所1
        R_StrSqlColumns &= "CutomerAddress2, "           '住所2
        R_StrSqlColumns &= "CutomerAddress3, "           '住所3
        R_StrSqlColumns &= "CutomerTelNoView, "           '連絡先
        R_StrSqlColumns &= "CodeView, "
        R_StrSqlColumns &= "CustomerCarId, "
        R_StrSqlColumns &= "Notes, "
        R_StrSqlColumns &= "StaffName, "
        R_StrSqlColumns &= "StaffCd, "
        R_StrSqlColumns &= "BuhinMoneyTotal, "
        R_StrSqlColumns &= "GijutsuMoneyTotal, "
        R_StrSqlColumns &= "ShohiyoMoneyTotal, "
        R_StrSqlColumns &= "TaxInfo, "                                  '消費税情報
        R_StrSqlColumns &= "KazeiTotal, "
        R_StrSqlColumns &= "HikazeiTotal, "
        R_StrSqlColumns &= "ShohizeiMoney, "
        R_StrSqlColumns &= "TotalMoney, "
        R_StrSqlColumns &= "Furikomi1, "
        R_StrSqlColumns &= "Furikomi2, "
        R_StrSqlColumns &= "Furikomi3, "
        R_StrSqlColumns &= "Furikomi4, "
        R_StrSqlColumns &= "Furikomi5, "
        R_StrSqlColumns &= "JishaNm1, "
        R_StrSqlColumns &= "JishaNm2, "
        R_StrSqlColumns &= "JishaPostNo, "
        R_StrSqlColumns &= "JishaAdress1, "
        R_StrSqlColumns &= "JishaAdress2, "
        R_StrSqlColumns &= "JishaAdress3, "
        R_StrSqlColumns &= "JishaTelFax, "
        R_StrSqlColumns &= "UserNmTopInfo, "
        R_StrSqlColumns &= "HanbaiKbnNm, "
        R_StrSqlColumns &= "BillingCd, "
        R_StrSqlColumns &= "YobiMemo0, "
        R_StrSqlColumns &= "YobiMemo1, "
        R_StrSqlColumns &= "YobiMemo2, "
        R_StrSqlColumns &= "YobiMemo3, "
        R_StrSqlColumns &= "YobiMemo4, "
        R_StrSqlColumns &= "YobiMemo5, "
        R_StrSqlColumns &= "YobiMemo6, "
        R_StrSqlColumns &= "YobiMemo7, "
        R_StrSqlColumns &= "YobiMemo8, "
        R_StrSqlColumns &= "YobiMemo9, "
        R_StrSqlColumns &= "IkkatsuZenkai, "
        R_StrSqlColumns &= "IkkatsuNyukin, "
        R_StrSqlColumns &= "IkkatsuZan, "
        R_StrSqlColumns &= "IkkatsuUri, "
        R_StrSqlColumns &= "IkkatsuSeikyu, "
        R_StrSqlColumns &= "TaxRitsu, "
        R_StrSqlColumns &= "TaxKbn, "
        R_StrSqlColumns &= "TaxHasuShori, "
        R_StrSqlColumns &= "YobiMemoA, "
        R_StrSqlColumns &= "YobiMemoB, "
        R_StrSqlColumns &= "YobiMemoC, "
        R_StrSqlColumns &= "YobiMemoD, "
        R_StrSqlColumns &= "YobiMemoE, "
        R_StrSqlColumns &= "YobiMemoF, "
        R_StrSqlColumns &= "YobiMemoG, "
        R_StrSqlColumns &= "YobiMemoH, "
        R_StrSqlColumns &= "YobiMemoI, "
        R_StrSqlColumns &= "YobiMemoJ) "
        R_StrSqlColumns &= "values ("

        ' Column list of the detail rows; each ObjstrDat2 element holds the values up to Pages,
        ' and MaxPages with the closing parenthesis is appended only once the total page count is
        ' known.
        R_StrSqlColumns2 = "INSERT INTO TmpRptHANA4WPSub"
        R_StrSqlColumns2 &= " ("
        R_StrSqlColumns2 &= "OrderNo, "
        R_StrSqlColumns2 &= "BlcNo, "
        R_StrSqlColumns2 &= "BlcNoSub, "
        R_StrSqlColumns2 &= "MfShohinIdKey, "
        R_StrSqlColumns2 &= "Grp1, "
        R_StrSqlColumns2 &= "Grp2, "
        R_StrSqlColumns2 &= "Grp3, "
        R_StrSqlColumns2 &= "Grp4, "
        R_StrSqlColumns2 &= "HINMEI, "
        R_StrSqlColumns2 &= "PRICE, "
        R_StrSqlColumns2 &= "Suryo, "
        R_StrSqlColumns2 &= "Unit, "
        R_StrSqlColumns2 &= "BuhinMoney, "
        R_StrSqlColumns2 &= "GijutsuMoney, "
        R_StrSqlColumns2 &= "ShohiyoMoney, "
        R_StrSqlColumns2 &= "Tax, "
        R_StrSqlColumns2 &= "Pages, "
        R_StrSqlColumns2 &= "MaxPages) "
        R_StrSqlColumns2 &= "values ("

        R_StrSqlValues = ""
        R_Cnt = 0
        ' Resets the detail buffer shared at module level; element 0 is never inserted because the
        ' padding, closing and insert loops all start at 1.
        ObjintDat2Cnt = 0
        ' Page counting starts at page 1; R_Si2Cnt, R_IntPages and R_IntPageCnt are passed to the
        ' detail builder on every row and R_IntPages is read again for the padding.
        R_IntPages = 1
        R_Si2Cnt = 0
        ReDim ObjstrDat2(ObjintDat2Cnt)

        ' Any exception while reading or building rows closes the reader and command, closes the
        ' temp database if opened here and is rethrown to the caller; nothing has been written to
        ' the temp tables yet at that point.
        Try
        Do While R_CmbDataReader.Read
            If R_CmbDataReader.HasRows Then

                ' Header values are taken from the first row only, because the main-table columns
                ' repeat on every joined row.
                R_Cnt += 1  '1レコード目の時
                If R_Cnt = 1 Then

                    R_StrSqlValues &= R_CmbDataReader.Item("OrderNo").ToString & ", "

                    ' TopRight1 is the order number and customer code, each with pattern 000000;
                    ' order 123 and customer 45 give 000123-000045 for modes 121, 122 and 124 and
                    ' 000123-000045- with a trailing hyphen for every other mode.
                    If InIntTypeMode = 121 Or InIntTypeMode = 122 Or InIntTypeMode = 124 Then
                        R_StrWork = P_NumFormatVB(R_CmbDataReader.Item("OrderNo").ToString, "000000") & "-" & _
                                    P_NumFormatVB(R_CmbDataReader.Item("CustomerCd").ToString, "000000")
                    Else
                        R_StrWork = P_NumFormatVB(R_CmbDataReader.Item("OrderNo").ToString, "000000") & "-" & _
                                    P_NumFormatVB(R_CmbDataReader.Item("CustomerCd").ToString, "000000") & "-"
                    End If

                    R_StrSqlValues &= "'" & R_StrWork & "', "

                    ' Placeholder kept when the chosen date is empty or not a date, for example
                    ' date mode 2 with no DateEstimate; a date mode outside 1 to 5 also keeps it.
                    R_StrWork = "    年  月  日"


                    Select Case InIntDateMode
                        Case 1  '本日
                            R_StrWork = P_DateFormat2(P_GetDayOfNow(0), 10)
                        Case 2  '2見積日
                            If IsDate(R_CmbDataReader.Item("DateEstimate").ToString) Then
                                R_StrWork = P_DateFormat2(R_CmbDataReader.Item("DateEstimate").ToString, 10)
                            End If
                        Case 3  '3受付日
                            If IsDate(R_CmbDataReader.Item("DateOrder").ToString) Then
                                R_StrWork = P_DateFormat2(R_CmbDataReader.Item("DateOrder").ToString, 10)
                            End If
                        Case 4  '4売上日
                            If IsDate(R_CmbDataReader.Item("DateSaled").ToString) Then
                                R_StrWork = P_DateFormat2(R_CmbDataReader.Item("DateSaled").ToString, 10)
                            End If
                        ' Mode 5 falls back from DateNoki to DateSaled to DateOrder and finally to
                        ' today, so unlike modes 2 to 4 it never keeps the placeholder.
                        Case 5  '5納品日
                            If IsDate(R_CmbDataReader.Item("DateNoki").ToString) Then
                                R_StrWork = P_DateFormat2(R_CmbDataReader.Item("DateNoki").ToString, 10)
                            ElseIf IsDate(R_CmbDataReader.Item("DateSaled").ToString) Then
                                R_StrWork = P_DateFormat2(R_CmbDataReader.Item("DateSaled").ToString, 10)
                            ElseIf IsDate(R_CmbDataReader.Item("DateOrder").ToString) Then
                                R_StrWork = P_DateFormat2(R_CmbDataReader.Item("DateOrder").ToString, 10)
                            Else
                                R_StrWork = P_DateFormat2(P_GetDayOfNow(0), 10)
                            End If
                    End Select

                    ' PubStrBeforePrintCheckDate is shared state: it receives the printed date
                    ' text, or today when that text is empty, and is encoded into YobiMemo0
                    ' further down.
                    If R_StrWork = "" Then
                        PubStrBeforePrintCheckDate = P_GetDayOfNow(0)
                    Else
                        PubStrBeforePrintCheckDate = R_StrWork
                    End If

                    R_StrSqlValues &= "'" & R_StrWork & "', "

                    R_StrWork = ""
                    ' The Trim(value & Space(1)) pattern used throughout gives the trimmed text,
                    ' and an empty string for a blank column; CarName and CarKindNm are joined
                    ' with one space, or either one stands alone when the other is blank.
                    If Trim(R_CmbDataReader.Item("CarName").ToString & Space(1)) <> "" Then
                        R_StrWork = Trim(R_CmbDataReader.Item("CarName").ToString & Space(1))
                    End If
                    If Trim(R_CmbDataReader.Item("CarKindNm").ToString & Space(1)) <> "" Then
                        If R_StrWork <> "" Then
                            R_StrWork = R_StrWork & Space(1) & Trim(R_CmbDataReader.Item("CarKindNm").ToString & Space(1))
                        Else
                            R_StrWork = Trim(R_CmbDataReader.Item("CarKindNm").ToString & Space(1))
                        End If
                    End If
                    ' Free text from the order is passed through P_GetForDbSetString before it is
                    ' placed between single quotes; values built here from dates or number
                    ' patterns are quoted directly.
                    R_StrSqlValues &= "'" & P_GetForDbSetString(R_StrWork) & "', "
                    R_StrSqlValues &= "'" & P_GetForDbSetString(Trim(R_CmbDataReader.Item("GradeType").ToString & Space(1))) & "', "
                    R_StrSqlValues &= "'" & P_GetForDbSetString(Trim(R_CmbDataReader.Item("Katashiki").ToString & Space(1))) & "', "


                    ' Each missing registration part is replaced by spaces of a fixed width (4, 3,
                    ' 2 and 4) so the later parts keep their column; with every part blank the
                    ' value is 16 spaces, counting the three single-space separators.
                    R_StrWork = ""
                    If Trim(R_CmbDataReader.Item("RikuunKyoku").ToString & Space(1)) <> "" Then
                        R_StrWork = Trim(R_CmbDataReader.Item("RikuunKyoku").ToString & Space(1))
                    Else
                        R_StrWork = Space(4)
                    End If
                    If Trim(R_CmbDataReader.Item("NumPlateNum1").ToString & Space(1)) <> "" Then
                        R_StrWork = R_StrWork & Space(1) & Trim(R_CmbDataReader.Item("NumPlateNum1").ToString & Space(1))
                    Else
                        R_StrWork = R_StrWork & Space(1) & Space(3)
                    End If
                    If Trim(R_CmbDataReader.Item("NumPlateKigo").ToString & Space(1)) <> "" Then
                        R_StrWork = R_StrWork & Space(1) & Trim(R_CmbDataReader.Item("NumPlateKigo").ToString & Space(1))
                    Else
                        R_StrWork = R_StrWork & Space(1) & Space(2)
                    End If
                    If Trim(R_CmbDataReader.Item("NumPlateNum2").ToString & Space(1)) <> "" Then
                        R_StrWork = R_StrWork & Space(1) & Trim(R_CmbDataReader.Item("NumPlateNum2").ToString & Space(1))
                    Else
                        R_StrWork = R_StrWork & Space(1) & Space(4)
                    End If
                    R_StrSqlValues &= "'" & P_GetForDbSetString(R_StrWork) & "', "
                    R_StrSqlValues &= "'" & P_GetForDbSetString(Trim(R_CmbDataReader.Item("ShadaiBango").ToString & Space(1))) & "', "


                    R_StrWork = ""
                    ' Mileage gets thousands separators and " Km", so 12345 becomes "12,345 Km"; a
                    ' non-numeric value leaves the column empty.
                    If IsNumeric(R_CmbDataReader.Item("SokoKyori").ToString) Then
                        R_StrWork = P_NumFormatVB(R_CmbDataReader.Item("SokoKyori").ToString, "#,##0") & " Km"
                    End If
                    R_StrSqlValues &= "'" & R_StrWork & "', "

                    R_StrWork = ""
                    ' Numeric model and category numbers are zero-padded, so 123 and 45 give
                    ' 000123-0045; a non-numeric model number is used as written, such as AB1 and
                    ' X giving AB1-X, and the category part is dropped when it is blank.
                    If IsNumeric(R_CmbDataReader.Item("KatashikiNo").ToString) Then
                        R_StrWork = P_NumFormatVB(R_CmbDataReader.Item("KatashikiNo").ToString, "000000")
                        If IsNumeric(R_CmbDataReader.Item("RuibetsuNo").ToString) Then
                            R_StrWork = R_StrWork & "-" & P_NumFormatVB(R_CmbDataReader.Item("RuibetsuNo").ToString, "0000")
                        End If
                    ElseIf Trim(R_CmbDataReader.Item("KatashikiNo").ToString & Space(1)) <> "" Then
                        R_StrWork = Trim(R_CmbDataReader.Item("KatashikiNo").ToString & Space(1))
                        If Trim(R_CmbDataReader.Item("RuibetsuNo").ToString & Space(1)) <> "" Then
                            R_StrWork = R_StrWork & "-" & Trim(R_CmbDataReader.Item("RuibetsuNo").ToString & Space(1))
                        End If
                    End If
                    R_StrSqlValues &= "'" & P_GetForDbSetString(R_StrWork) & "', "

                    R_StrWork = ""
                    ' The first-registration value is the era mark from P_TransComboConst_Gengo
                    ' (one space when there is no era) followed by year and month right-aligned in
                    ' two characters, so year 5 and month 3 with no era give " 5/ 3" after the
                    ' leading space.
                    If Trim(R_CmbDataReader.Item("ShonenGengo").ToString & Space(1)) <> "" Then
                        R_StrWork = P_TransComboConst_Gengo(R_CmbDataReader.Item("ShonenGengo").ToString, 1)
                    Else
                        R_StrWork = Space(1)
                    End If
                    R_StrWork = R_StrWork & P_GetStringRight(Space(2) & R_CmbDataReader.Item("ShonenNen").ToString, 2) & "/" & _
                                            P_GetStringRight(Space(2) & R_CmbDataReader.Item("ShonenTuki").ToString, 2)

                    R_StrSqlValues &= "'" & R_StrWork & "', "

                    R_StrWork = ""
                    ' DateShaken and DateToroku are formatted with P_DateFormat2 style 2 only when
                    ' they parse as dates; otherwise the column is written empty.
                    If IsDate(Trim(R_CmbDataReader.Item("DateShaken").ToString & Space(1))) Then
                        R_StrWork = P_DateFormat2(R_CmbDataReader.Item("DateShaken").ToString, 2)
                    End If
                    R_StrSqlValues &= "'" & R_StrWork & "', "


                    R_StrSqlValues &= "'" & P_GetForDbSetString(Trim(R_CmbDataReader.Item("GendokiKatashiki").ToString & Space(1))) & "', "

                    R_StrWork = ""
                    If IsDate(Trim(R_CmbDataReader.Item("DateToroku").ToString & Space(1))) Then
                        R_StrWork = P_DateFormat2(R_CmbDataReader.Item("DateToroku").ToString, 2)
                    End If
                    R_StrSqlValues &= "'" & R_StrWork & "', "

                    ' CustomerCd goes into the header unquoted, as a number.
                    R_StrSqlValues &= R_CmbDataReader.Item("CustomerCd").ToString & ", "

                    ' Name and address source: with InIntModeAtena 0, or any BillKubun other than
                    ' "3", the order's customer fields are used, otherwise the billing fields of
                    ' the same row.
                    If InIntModeAtena = 0 Or R_CmbDataReader.Item("BillKubun").ToString <> "3" Then
                        '顧客第1優先
                        R_StrKokyakuCd = "0"
                        R_StrCustomerName1 = Trim(R_CmbDataReader.Item("CutomerName").ToString & Space(1))
                        R_StrCustomerName2 = Trim(R_CmbDataReader.Item("CustomerGroupName").ToString & Space(1))
                        R_StrCustomerStaffName = Trim(R_CmbDataReader.Item("CustomerStaffName").ToString & Space(1))
                        R_StrKbnCustomer = Trim(R_CmbDataReader.Item("KbnCustomer").ToString & Space(1))
                        R_StrCustomerKana = Trim(R_CmbDataReader.Item("CustomerKana").ToString & Space(1))
                        R_StrCutomerCityCd = Trim(R_CmbDataReader.Item("CutomerCityCd").ToString & Space(1))
                        R_StrCutomerPostNo = Trim(R_CmbDataReader.Item("CutomerPostNo").ToString & Space(1))
                        R_StrCutomerPrefName = Trim(R_CmbDataReader.Item("CutomerPrefName").ToString & Space(1))
                        R_StrCutomerCityName = Trim(R_CmbDataReader.Item("CutomerCityName").ToString & Space(1))
                        R_StrCutomerChoikiName = Trim(R_CmbDataReader.Item("CutomerChoikiName").ToString & Space(1))
                        R_StrCutomerBanchi = Trim(R_CmbDataReader.Item("CutomerBanchi").ToString & Space(1))
                        R_StrCutomerBuillName = Trim(R_CmbDataReader.Item("CutomerBuillName").ToString & Space(1))
                        R_StrCutomerRoomNo = Trim(R_CmbDataReader.Item("CutomerRoomNo").ToString & Space(1))
                        R_StrCutomerTelNo = Trim(R_CmbDataReader.Item("CutomerTelNo").ToString & Space(1))
                        R_StrCutomerTelInSideNo = Trim(R_CmbDataReader.Item("CutomerTel_InSideNo").ToString & Space(1))
                        R_StrCutomerTelCellNO = Trim(R_CmbDataReader.Item("CutomerTel_CellNo").ToString & Space(1))

                    ElseIf R_BlnAtenaFurikomi Then
                        ' On the billing path BillingCd becomes R_StrKokyakuCd only when numeric,
                        ' otherwise "0"; this value is later written unquoted into the header's
                        ' BillingCd column.
                        If IsNumeric(Trim(R_CmbDataReader.Item("BillingCd").ToString & "")) Then
                            R_StrKokyakuCd = Trim(R_CmbDataReader.Item("BillingCd").ToString & "")
                        Else
                            R_StrKokyakuCd = "0"
                        End If
                        R_StrCustomerName1 = Trim(R_CmbDataReader.Item("BillingName").ToString & Space(1))
                        R_StrCustomerName2 = Trim(R_CmbDataReader.Item("BillingGroupName").ToString & Space(1))
                        R_StrCustomerStaffName = Trim(R_CmbDataReader.Item("BillingStaffName").ToString & Space(1))
                        ' The customer-type flag on the billing path is taken from YobiNum2, not
                        ' from KbnCustomer.
                        R_StrKbnCustomer = Trim(R_CmbDataReader.Item("YobiNum2").ToString & Space(1))

                        R_StrCustomerKana = Trim(R_CmbDataReader.Item("BillingrKana").ToString & Space(1))
                        R_StrCutomerCityCd = Trim(R_CmbDataReader.Item("BillingCityCd").ToString & Space(1))
                        R_StrCutomerPostNo = Trim(R_CmbDataReader.Item("BillingPostNo").ToString & Space(1))
                        R_StrCutomerPrefName = Trim(R_CmbDataReader.Item("BillingPrefName").ToString & Space(1))
                        R_StrCutomerCityName = Trim(R_CmbDataReader.Item("BillingCityName").ToString & Space(1))
                        R_StrCutomerChoikiName = Trim(R_CmbDataReader.Item("BillingChoikiName").ToString & Space(1))
                        R_StrCutomerBanchi = Trim(R_CmbDataReader.Item("BillingBanchi").ToString & Space(1))
                        R_StrCutomerBuillName = Trim(R_CmbDataReader.Item("BillingBuillName").ToString & Space(1))
                        R_StrCutomerRoomNo = Trim(R_CmbDataReader.Item("BillingRoomNo").ToString & Space(1))
                        R_StrCutomerTelNo = Trim(R_CmbDataReader.Item("BillingTelNo").ToString & Space(1))
                        R_StrCutomerTelInSideNo = Trim(R_CmbDataReader.Item("BillingTel_InSideNo").ToString & Space(1))
                        R_StrCutomerTelCellNO = Trim(R_CmbDataReader.Item("BillingTel_CellNo").ToString & Space(1))

                    Else
                        R_StrKokyakuCd = "0"
                        R_StrCustomerName1 = ""
                        R_StrCustomerName2 = ""
                        R_StrCustomerStaffName = ""
                        R_StrKbnCustomer = ""
                        R_StrCustomerKana = ""
                        R_StrCutomerCityCd = ""
                        R_StrCutomerPostNo = ""
                        R_StrCutomerPrefName = ""
                        R_StrCutomerCityName = ""
                        R_StrCutomerChoikiName = ""
                        R_StrCutomerBanchi = ""
                        R_StrCutomerBuillName = ""
                        R_StrCutomerRoomNo = ""
                        R_StrCutomerTelNo = ""
                        R_StrCutomerTelInSideNo = ""
                        R_StrCutomerTelCellNO = ""


                        R_StrWork = P_GetTransCustomerBillKubun(R_CmbDataReader.Item("CustomerCd").ToString, True, R_StrKokyakuCd)

                        If IsNumeric(Trim(R_StrKokyakuCd & Space(1))) = False Then
                            R_StrKokyakuCd = "0"
                        Else
                            If R_StrKokyakuCd <> "0" Then   '振込先顧客が指定がある場合
                                R_StrWork = P_GetTransCustomer(R_StrKokyakuCd, 2)
                                If R_StrWork <> "" Then
                                    R_StrTmp2 = R_StrWork.Split(CChar(vbTab))
                                    If UBound(R_StrTmp2) > 10 Then
                                        R_StrCustomerName1 = R_StrTmp2(0) & ""
                                        R_StrCustomerName2 = R_StrTmp2(2) & ""
                                        R_StrCustomerStaffName = R_StrTmp2(3) & ""
                                        R_StrKbnCustomer = R_StrTmp2(18) & ""
                                        R_StrCustomerKana = R_StrTmp2(1) & ""
                                        R_StrCutomerCityCd = R_StrTmp2(5) & ""
                                        R_StrCutomerPostNo = R_StrTmp2(6) & ""
                                        R_StrCutomerPrefName = R_StrTmp2(16) & ""
                                        R_StrCutomerCityName = R_StrTmp2(17) & ""
                                        R_StrCutomerChoikiName = R_StrTmp2(7) & ""
                                        R_StrCutomerBanchi = R_StrTmp2(8) & ""
                                        R_StrCutomerBuillName = R_StrTmp2(9) & ""
                                        R_StrCutomerRoomNo = R_StrTmp2(10) & ""
                                        R_StrCutomerTelNo = R_StrTmp2(11) & ""
                                        R_StrCutomerTelInSideNo = R_StrTmp2(12) & ""
                                        R_StrCutomerTelCellNO = R_StrTmp2(13) & ""
                                    End If
                                End If
                            End If
                        End If
                    End If

                    ' Honorifics depend on which name parts exist: with no group name and no staff
                    ' name the main name gets " 様" when the type flag is "1" and " 御中" otherwise;
                    ' with either part present the main name is written bare.
                    If Trim(R_StrCustomerName2 & Space(1)) = "" Then
                        If Trim(R_StrCustomerStaffName & Space(1)) = "" Then
                            If R_StrKbnCustomer <> "1" Then  '法人
                                R_StrSqlValues &= "'" & P_GetForDbSetString(Trim(R_StrCustomerName1 & Space(1))) & " 御中', "
                            Else
                                R_StrSqlValues &= "'" & P_GetForDbSetString(Trim(R_StrCustomerName1 & Space(1))) & " 様', "
                            End If
                        Else
                            R_StrSqlValues &= "'" & P_GetForDbSetString(Trim(R_StrCustomerName1 & Space(1))) & "', "
                        End If
                    Else
                        R_StrSqlValues &= "'" & P_GetForDbSetString(Trim(R_StrCustomerName1 & Space(1))) & "', "
                    End If

                    R_StrSqlValues &= "'" & P_GetForDbSetString(Trim(R_StrCustomerKana & Space(1))) & "', "

                    ' The group name gets " 御中" only when there is no staff name; without a group
                    ' name the column is empty.
                    If Trim(R_StrCustomerName2 & Space(1)) <> "" Then
                        If Trim(R_StrCustomerStaffName & Space(1)) = "" Then
                            R_StrSqlValues &= "'" & P_GetForDbSetString(Trim(R_StrCustomerName2 & Space(1))) & " 御中', "
                        Else
                            R_StrSqlValues &= "'" & P_GetForDbSetString(Trim(R_StrCustomerName2 & Space(1))) & "', "
                        End If
                    Else
                        R_StrSqlValues &= "'', "
                    End If

                    ' A staff name, when present, always carries " 様", so an address block with
                    ' group and staff prints the group bare and the staff with 様.
                    If Trim(R_StrCustomerStaffName & Space(1)) <> "" Then
                        R_StrSqlValues &= "'" & P_GetForDbSetString(Trim(R_StrCustomerStaffName & Space(1))) & " 様', "
                    Else
                        R_StrSqlValues &= "'', "
                    End If

                    ' City code is written unquoted when numeric and as 0 otherwise, so a blank
                    ' code still yields valid SQL.
                    If IsNumeric(R_StrCutomerCityCd & "") Then
                        R_StrSqlValues &= R_StrCutomerCityCd & ", "
                    Else
                        R_StrSqlValues &= "0, "
                    End If

                    ' The postal code column always starts with "〒", even when the code itself is
                    ' blank.
                    R_StrSqlValues &= "'〒" & P_GetPostNoFormat(R_StrCutomerPostNo) & "', "

                    R_StrWork = Trim(R_StrCutomerPrefName & Space(1)) + Trim(R_StrCutomerCityName & Space(1)) + Trim(R_StrCutomerChoikiName & Space(1)) + Trim(R_StrCutomerBanchi & Space(1))

                    If R_StrWork.Length <= 24 Then
                        R_StrSqlValues &= "'" & P_GetForDbSetString(R_StrWork) & "', "
                        R_StrSqlValues &= "'" & P_GetForDbSetString(Trim(R_StrCutomerBuillName & Space(1)) + Trim(R_StrCutomerRoomNo & Space(1))) & "', "
                        R_StrSqlValues &= "'', "
                    Else
                        R_StrWork = Trim(R_StrCutomerPrefName & Space(1)) + Trim(R_StrCutomerCityName & Space(1)) + Trim(R_StrCutomerChoikiName & Space(1))
                        If R_StrWork.Length <= 24 Then

                            R_StrSqlValues &= "'" & P_GetForDbSetString(R_StrWork) & "', "
                            ' The block number is left-padded with 24 full-width spaces and the
                            ' right-hand 23 characters are kept, which right-aligns it; a
                            ' 5-character number ends up behind 18 full-width spaces.
                            R_StrWork = P_GetStringRight(StrConv(Space(24), VbStrConv.Wide, 0) & Trim(R_StrCutomerBanchi & Space(1)), 23)

                            R_StrSqlValues &= "'" & P_GetForDbSetString(R_StrWork) & "', "
                            R_StrSqlValues &= "'" & P_GetForDbSetString(Trim(R_StrCutomerBuillName & Space(1)) + Trim(R_StrCutomerRoomNo & Space(1))) & "', "

                        Else
                            R_StrSqlValues &= "'" & P_GetForDbSetString(Trim(R_StrCutomerPrefName & Space(1)) + Trim(R_StrCutomerCityName & Space(1))) & "', "
                            R_StrSqlValues &= "'" & P_GetForDbSetString(Trim(R_StrCutomerChoikiName & Space(1)) + Trim(R_StrCutomerBanchi & Space(1))) & "', "
                            R_StrSqlValues &= "'" & P_GetForDbSetString(Trim(R_StrCutomerBuillName & Space(1)) + Trim(R_StrCutomerRoomNo & Space(1))) & "', "

                        End If
                    End If

                    R_StrWork = ""
                    ' The contact line uses the landline, with the extension after a hyphen when
                    ' present; the mobile number is used only when there is no landline, and with
                    ' neither the column is empty.
                    If Trim(R_StrCutomerTelNo & Space(1)) <> "" Then
                        R_StrWork = "顧客連絡先:" & Trim(R_StrCutomerTelNo & Space(1))
                        If Trim(R_StrCutomerTelInSideNo & Space(1)) <> "" Then
                            R_StrWork = R_StrWork & "-" & Trim(R_StrCutomerTelInSideNo & Space(1))
                        End If
                    Else
                        If Trim(R_StrCutomerTelCellNO & Space(1)) <> "" Then
                            R_StrWork = "顧客連絡先:" & Trim(R_StrCutomerTelCellNO & Space(1))
                        End If
                    End If

                    R_StrSqlValues &= "'" & P_GetForDbSetString(R_StrWork) & "', "

                    ' CodeView shows the customer code and, when the car id is numeric and
                    ' non-zero, the car code; customer 45 with car 7 gives CD=000045-車CD=000007,
                    ' and car 0 gives CD=000045 alone.
                    R_StrWork = "CD=" & P_NumFormatVB(R_CmbDataReader.Item("CustomerCd").ToString, "000000")
                    If IsNumeric(Trim(R_CmbDataReader.Item("CustomerCarId").ToString & Space(1))) Then
                        If Int(Trim(R_CmbDataReader.Item("CustomerCarId").ToString & Space(1))) <> 0 Then
                            R_StrWork = R_StrWork & "-車CD=" & P_NumFormatVB(Trim(R_CmbDataReader.Item("CustomerCarId").ToString & Space(1)), "000000")
                        End If
                    End If

                    R_StrSqlValues &= "'" & R_StrWork & "', "

                    If IsNumeric(Trim(R_CmbDataReader.Item("CustomerCarId").ToString & Space(1))) Then
                        If Int(Trim(R_CmbDataReader.Item("CustomerCarId").ToString & Space(1))) <> 0 Then
                            R_StrWork = R_StrWork & "-車CD=" & P_NumFormatVB(Trim(R_CmbDataReader.Item("CustomerCarId").ToString & Space(1)), "000000")
                        End If
                    End If
                    ' CustomerCarId is written unquoted when numeric and as 0 otherwise.
                    If IsNumeric(Trim(R_CmbDataReader.Item("CustomerCarId").ToString & Space(1))) Then
                        R_StrSqlValues &= Trim(R_CmbDataReader.Item("CustomerCarId").ToString & Space(1)) & ", "
                    Else
                        R_StrSqlValues &= "0, "
                    End If

                    R_StrSqlValues &= "'" & P_GetForDbSetString(R_CmbDataReader.Item("Notes").ToString) & "', "


                    ' The staff name is blanked when StaffCd is "0"; StaffCd itself is then
                    ' written unquoted as a number.
                    If R_CmbDataReader.Item("StaffCd").ToString <> "0" Then
                        R_StrSqlValues &= "'" & P_GetForDbSetString(R_CmbDataReader.Item("StaffName").ToString) & "', "
                    Else
                        R_StrSqlValues &= "'', "
                    End If

                    R_StrSqlValues &= R_CmbDataReader.Item("StaffCd").ToString & ", "

                    ' Parts and labour totals are formatted with thousands separators and stored
                    ' as text.
                    R_StrSqlValues &= "'" & P_NumFormatVB(R_CmbDataReader.Item("TotalBuhin").ToString, "#,##0") & "', "
                    R_StrSqlValues &= "'" & P_NumFormatVB(R_CmbDataReader.Item("TotalGijutsu").ToString, "#,##0") & "', "
                    ' The third total adds TotalSonota, TotalZeiHoken and TotalNebiki, so 3000,
                    ' 1500 and -500 give "4,000"; CDbl on a blank value raises an exception, which
                    ' ends in the outer Catch.
                    R_StrSqlValues &= "'" & P_NumFormatVB(CStr(CDbl(R_CmbDataReader.Item("TotalSonota").ToString) + _
                                                                  CDbl(R_CmbDataReader.Item("TotalZeiHoken").ToString) + _
                                                                  CDbl(R_CmbDataReader.Item("TotalNebiki").ToString)), "#,##0") & "', "


                    ' TaxKbn "0" gives the plain tax label and any other value the 内 label; a rate
                    ' of 10 adds "(10%)", while a blank or zero rate leaves the percentage out.
                    If R_CmbDataReader.Item("TaxKbn").ToString = "0" Then
                        If R_CmbDataReader.Item("TaxRitsu").ToString <> "" And R_CmbDataReader.Item("TaxRitsu").ToString <> "0" Then
                            R_StrSqlValues &= "'消費税等(" & R_CmbDataReader.Item("TaxRitsu").ToString & "%)', "
                        Else
                            R_StrSqlValues &= "'消費税等', "
                        End If
                    Else
                        If R_CmbDataReader.Item("TaxRitsu").ToString <> "" And R_CmbDataReader.Item("TaxRitsu").ToString <> "0" Then
                            R_StrSqlValues &= "'内消費税等(" & R_CmbDataReader.Item("TaxRitsu").ToString & "%)', "
                        Else
                            R_StrSqlValues &= "'内消費税等', "
                        End If
                    End If

                    R_StrSqlValues &= "'" & P_NumFormatVB(R_CmbDataReader.Item("TotalKazeiTaishoGaku").ToString, "#,##0") & "', "
                    R_StrSqlValues &= "'" & P_NumFormatVB(R_CmbDataReader.Item("TotalHikazeiTaishoGaku").ToString, "#,##0") & "', "
                    R_StrSqlValues &= "'" & P_NumFormatVB(R_CmbDataReader.Item("TotalTaxGaku").ToString, "#,##0") & "', "
                    ' The grand total is framed as "\" plus the formatted amount plus "-", so
                    ' 12345 becomes "\12,345-".
                    R_StrSqlValues &= "'\" & P_NumFormatVB(R_CmbDataReader.Item("TotalGokeiGaku").ToString, "#,##0") & "-', "

                    ' The company record is read once per call, on the first row, and supplies the
                    ' transfer lines, the company block and the optional comment.
                    R_StrWork = P_JishaJohoReadNewest()

                    R_StrJishaNewestInfo = R_StrWork.Split(CChar(vbTab))

                    ' Furikomi1 is a fixed heading; Furikomi2 to Furikomi5 come from company
                    ' fields 10 to 15, the first two pairing fields with a space, and each is led
                    ' by one space.
                    R_StrSqlValues &= "'(お振込先)', "
                    R_StrSqlValues &= "' " & P_GetForDbSetString(R_StrJishaNewestInfo(10) & Space(1) & R_StrJishaNewestInfo(11)) & "', "
                    R_StrSqlValues &= "' " & P_GetForDbSetString(R_StrJishaNewestInfo(12) & Space(1) & R_StrJishaNewestInfo(13)) & "', "
                    R_StrSqlValues &= "' " & P_GetForDbSetString(R_StrJishaNewestInfo(14)) & "', "
                    R_StrSqlValues &= "' " & P_GetForDbSetString(R_StrJishaNewestInfo(15)) & "', "
                    ' Company names, postal code and address use fields 0 to 6; the postal code
                    ' gets the same "〒" prefix as the customer's.
                    R_StrSqlValues &= "' " & P_GetForDbSetString(R_StrJishaNewestInfo(0)) & "', "
                    R_StrSqlValues &= "' " & P_GetForDbSetString(R_StrJishaNewestInfo(1)) & "', "
                    R_StrSqlValues &= "'〒" & P_GetPostNoFormat(R_StrJishaNewestInfo(2)) & "', "

                    R_StrWork = R_StrJishaNewestInfo(3) & R_StrJishaNewestInfo(4) & R_StrJishaNewestInfo(5) & R_StrJishaNewestInfo(6)

                    If R_StrWork.Length <= 24 Then
                        R_StrSqlValues &= "'" & P_GetForDbSetString(R_StrWork) & "', "
                        R_StrSqlValues &= "'', "
                        R_StrSqlValues &= "'', "
                    Else
                        R_StrWork = R_StrJishaNewestInfo(3) & R_StrJishaNewestInfo(4) & R_StrJishaNewestInfo(5)
                        If R_StrWork.Length <= 24 Then

                            R_StrSqlValues &= "'" & P_GetForDbSetString(R_StrWork) & "', "
                            R_StrWork = P_GetStringRight(StrConv(Space(24), VbStrConv.Wide, 0) & R_StrJishaNewestInfo(6), 23)

                            R_StrSqlValues &= "'" & P_GetForDbSetString(R_StrWork) & "', "
                            R_StrSqlValues &= "'', "

                        Else
                            R_StrSqlValues &= "'" & P_GetForDbSetString(R_StrJishaNewestInfo(3) & R_StrJishaNewestInfo(4)) & "', "
                            R_StrSqlValues &= "'" & P_GetForDbSetString(R_StrJishaNewestInfo(5)) & "', "
                            R_StrSqlValues &= "'" & P_GetForDbSetString(R_StrJishaNewestInfo(6)) & "', "

                        End If
                    End If

                    ' Telephone and fax come from fields 7 and 8 joined by a space, and
                    ' UserNmTopInfo from field 16.
                    R_StrSqlValues &= "'" & P_GetForDbSetString(R_StrJishaNewestInfo(7) & Space(1) & R_StrJishaNewestInfo(8)) & "', "
                    R_StrSqlValues &= "'" & P_GetForDbSetString(R_StrJishaNewestInfo(16)) & "', "
                    ' The sales type code is written as the text from P_TransComboConst_HanbaiKbn.
                    R_StrSqlValues &= "'" & P_TransComboConst_HanbaiKbn(R_CmbDataReader.Item("HanbaiKbn").ToString) & "', "

                    ' R_StrKokyakuCd is written unquoted, so it has to be numeric; each path above
                    ' makes it "0" when it is not.
                    R_StrSqlValues &= "" & R_StrKokyakuCd & ", "

                    R_StrWork = ""
                    ' YobiMemo0 holds the printed date, reformatted with P_DateFormat2 style 0,
                    ' followed by a tab and "2", passed through P_StringEncode; when that date
                    ' does not parse, the column stays empty.
                    If IsDate(PubStrBeforePrintCheckDate) Then
                        PubStrBeforePrintCheckDate = P_DateFormat2(PubStrBeforePrintCheckDate, 0)
                        R_StrWork = PubStrBeforePrintCheckDate & vbTab & "2"
                        R_StrWork = P_StringEncode(R_StrWork)
                    End If
                    R_StrSqlValues &= "'" & R_StrWork & "', "

                    ' YobiMemo1 to YobiMemo9 are written empty and the five Ikkatsu columns as 0.
                    R_StrSqlValues &= "'', "
                    R_StrSqlValues &= "'', "
                    R_StrSqlValues &= "'', "
                    R_StrSqlValues &= "'', "
                    R_StrSqlValues &= "'', "
                    R_StrSqlValues &= "'', "
                    R_StrSqlValues &= "'', "
                    R_StrSqlValues &= "'', "
                    R_StrSqlValues &= "'', "
                    R_StrSqlValues &= "0, "
                    R_StrSqlValues &= "0, "
                    R_StrSqlValues &= "0, "
                    R_StrSqlValues &= "0, "
                    R_StrSqlValues &= "0, "

                    ' TaxRitsu and TaxHasuShori are written unquoted when numeric and as 0
                    ' otherwise, and TaxKbn is reduced to 0 or 1, so a stored "2" is written as 1.
                    If IsNumeric(Trim(R_CmbDataReader.Item("TaxRitsu").ToString & "")) Then
                        R_StrSqlValues &= Trim(R_CmbDataReader.Item("TaxRitsu").ToString & "") & ", "
                    Else
                        R_StrSqlValues &= "0, "
                    End If
                    If R_CmbDataReader.Item("TaxKbn").ToString = "0" Then
                        R_StrSqlValues &= "0, "
                    Else
                        R_StrSqlValues &= "1, "
                    End If

                    If IsNumeric(Trim(R_CmbDataReader.Item("TaxHasuShori").ToString & "")) Then
                        R_StrSqlValues &= Trim(R_CmbDataReader.Item("TaxHasuShori").ToString & "") & ", "
                    Else
                        R_StrSqlValues &= "0, "
                    End If

                    ' YobiMemoA receives company field 17 only when InBlnFurikomiComent is True;
                    ' YobiMemoB to YobiMemoJ are always empty.
                    If InBlnFurikomiComent Then
                        R_StrSqlValues &= "'" & P_GetForDbSetString(R_StrJishaNewestInfo(17)) & "', "
                    Else
                        R_StrSqlValues &= "'', "
                    End If
                    R_StrSqlValues &= "'', "
                    R_StrSqlValues &= "'', "
                    R_StrSqlValues &= "'', "
                    R_StrSqlValues &= "'', "
                    R_StrSqlValues &= "'', "
                    R_StrSqlValues &= "'', "
                    R_StrSqlValues &= "'', "
                    R_StrSqlValues &= "'', "
                    R_StrSqlValues &= "'' "

                    R_StrSqlValues &= ") "

                End If  '1レコード目の時 ここまで

                ' Everything from here runs for every row, the first included, and builds that
                ' row's printed lines.
                R_IntRecordCntSub = 0

                ReDim R_StrDat(R_IntRecordCntSub)

                ' For modes 101 to 104 a non-blank YobiText1 is put in front of the first row's
                ' item text, so its lines print above that row's item on the same detail entry.
                If (InIntTypeMode = 101 Or InIntTypeMode = 102 Or InIntTypeMode = 103 Or InIntTypeMode = 104) _
                    And Trim(R_CmbDataReader.Item("YobiText1").ToString & Space(1)) <> "" _
                    And R_Cnt = 1 Then

                    R_StrWork = R_CmbDataReader.Item("YobiText1").ToString & ""
                    R_BlnTatePosition = True
                    R_StrWork = R_StrWork & vbCrLf & "(" & R_CmbDataReader.Item("MfShohinIdKey").ToString & ")" & _
                                R_CmbDataReader.Item("HINMEI").ToString & ""
                Else
                    R_StrWork = "(" & R_CmbDataReader.Item("MfShohinIdKey").ToString & ")" & _
                                R_CmbDataReader.Item("HINMEI").ToString & ""
                End If

                ' The item text is the product key in parentheses followed by HINMEI, split at
                ' each carriage return into source lines.
                R_StrLines = R_StrWork.Split(CChar(vbCr))
                R_IntReportModeAssy = 0
                For R_Si3 = 0 To UBound(R_StrLines)

                    R_StrWork = R_StrLines(R_Si3).Replace(vbCrLf, "")
                    R_StrWork = R_StrLines(R_Si3).Replace(vbCr, "")
                    ' R_StrWork ends up as the line with line feeds removed, so the Lf left behind
                    ' by splitting a CrLf pair on Cr does not count toward the measured width.
                    R_StrWork = R_StrLines(R_Si3).Replace(vbLf, "")

                    ' Per-line wrap state: R_Si4 is the start of the piece being tried, R_Moji its
                    ' length, R_MojiCopy the full line length and R_MojiTotal the characters
                    ' already stored.
                    R_Si4 = 0
                    R_Moji = R_StrWork.Length
                    R_MojiCopy = R_Moji
                    R_MojiTotal = 0
                    R_Possible = False
                    R_BlnExitSub = False

                    Do While R_Possible = False

                        ' Measures the printed width of the candidate piece in font
                        ' ObjCnStrFontNameCP8Seibi at size "9"; the result is compared with
                        ' R_DblLineCountMaxPhysical, which is 410 for mode 102.
                        R_DblRet = P_GetNeedPrintWidthTextVer(ObjCnStrFontNameCP8Seibi, "9", R_StrWork.Substring(R_Si4, R_Moji))

                        '最大行数チェック
                        If R_DblLineCountMaxPhysical >= R_DblRet Then

                            ' A piece that fits fills the current R_StrDat slot, and the next
                            ' piece starts right after it.
                            R_StrDat(R_IntRecordCntSub) = R_StrWork.Substring(R_Si4, R_Moji)

                            R_MojiTotal = R_MojiTotal + R_Moji

                            ' When all characters of the line are stored the line is done;
                            ' otherwise a new slot is opened and the rest of the line is measured
                            ' whole.
                            If R_MojiTotal >= R_MojiCopy Then
                                R_BlnExitSub = True
                            Else
                                R_Si4 = R_MojiTotal
                                R_Moji = R_MojiCopy - R_MojiTotal
                                R_IntRecordCntSub = R_IntRecordCntSub + 1
                                ReDim Preserve R_StrDat(R_IntRecordCntSub)
                            End If

                        ElseIf R_Moji > 60 Then

                            ' A piece that is too wide is cut straight to 60 characters when
                            ' longer, then shortened one character per try; a 100-character line
                            ' that fits at 48 is tried at 100, 60, 59 and so on down to 48, and
                            ' the remaining 52 characters are measured next.
                            R_Moji = 60
                        Else
                            R_Moji = R_Moji - 1
                        End If

                        ' After the last source line the row is complete; after any earlier line
                        ' one more slot is opened so the next source line starts on its own
                        ' printed line.
                        If R_BlnExitSub Then
                            If R_Si3 = UBound(R_StrLines) Then
                                R_Possible = True
                            Else
                                R_BlnExitSub = False
                                R_Si4 = R_MojiTotal
                                R_Moji = R_MojiCopy - R_MojiTotal

                                R_IntRecordCntSub = R_IntRecordCntSub + 1
                                ReDim Preserve R_StrDat(R_IntRecordCntSub)
                                R_Possible = True
                            End If
                        End If

                    Loop
                Next

                ' Hands the wrapped lines and the row's values to the detail builder along with
                ' the page counters; Int on a non-numeric OrderNo, BlcNo, MfShohinIdKey,
                ' MeisaiTankaShosu or MAX_SHOSU raises an exception that ends in the Catch below.
                P_MakeTmpRptHANA4WP_SubMeisai _
                                    (R_StrDat, InIntTypeMode, _
                                    Int(R_CmbDataReader.Item("OrderNo").ToString), _
                                    Int(R_CmbDataReader.Item("BlcNo").ToString), _
                                    Int(R_CmbDataReader.Item("MfShohinIdKey").ToString), _
                                    R_CmbDataReader.Item("Grp1").ToString, _
                                    R_CmbDataReader.Item("Grp2").ToString, _
                                    R_CmbDataReader.Item("PRICE").ToString, _
                                    Int(R_CmbDataReader.Item("MeisaiTankaShosu").ToString), _
                                    R_CmbDataReader.Item("Suryo").ToString, _
                                    Int(R_CmbDataReader.Item("MAX_SHOSU").ToString), _
                                    R_CmbDataReader.Item("UNIT_NM").ToString, _
                                    R_CmbDataReader.Item("TotalPRICE").ToString, _
                                    R_CmbDataReader.Item("KazeiKbn").ToString, _
                                    R_Si2Cnt, R_IntPages, R_IntPageCnt, R_IntPagesMaxLine)


            End If  'カーソルのレコードが有ればここまで Loop

        Loop
        Catch
            ' Releases the reader and command and closes the temp database when this call opened
            ' it, then rethrows the original exception unchanged.
            R_CmbDataReader.Close()
            R_CmdOLE.Dispose()
            If R_BlnTmpMdb1Kokai Then
                S_JetMdbCloseTempMdb1()
            End If
            Throw
        End Try

        '全データ取得//////////////////////
        R_CmbDataReader.Close()
        ' Reader and command are released before any write to the temp database.
        R_CmdOLE.Dispose()


        ' No rows came back for the order, so nothing is inserted; the temp database is closed if
        ' opened here and the function returns False.
        If R_Cnt = 0 Then
            S_MsgBox("このデータには有効な明細データがありません。 処理を中止します。", "S", 1)
            If R_BlnTmpMdb1Kokai Then
                S_JetMdbCloseTempMdb1()
            End If
            GoTo Inta
        Else
            '最大行数で割り切れなければ補正
            R_IntPagesTotal = ((R_IntPages * R_IntPagesMaxLine) - ObjintDat2Cnt)
            ' Adds blank rows until the buffer fills R_IntPages full pages; with 2 pages of 33
            ' lines and 40 detail rows, 66 - 40 = 26 rows are added, and a result of 0 or less
            ' adds none.
            For R_Si = 1 To R_IntPagesTotal
                R_IntPageCnt = R_IntPageCnt + 1
                ObjintDat2Cnt += 1
                ReDim Preserve ObjstrDat2(ObjintDat2Cnt)
                ' A blank row carries the order number, the running R_IntPageCnt as BlcNo, its own
                ' buffer index as BlcNoSub and 0 as product key, then twelve empty texts for Grp1
                ' through Tax.
                ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & CStr(InIntOrderNo) & ", "
                ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & CStr(R_IntPageCnt) & ", "
                ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & CStr(ObjintDat2Cnt) & ", "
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
                ' Pages is R_IntPages, the total count, for every blank row.
                ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & CStr(R_IntPages) & ", "

            Next
            ' Each buffered row, built or blank, is closed with the total page count as MaxPages
            ' and ") ", which finishes its values clause.
            For R_Si2 = 1 To UBound(ObjstrDat2)
                ObjstrDat2(R_Si2) = ObjstrDat2(R_Si2) & CStr(R_IntPages) & ") "
            Next

            ' All inserts share one ReadCommitted transaction on the temp connection. The header
            ' insert alone makes R_IntRecordCnt at least 1, so a run that gets this far without a
            ' failed insert commits.
            R_tranDat4 = PubCnectTemp1.BeginTransaction(IsolationLevel.ReadCommitted)
            ' R_IntErr counts failed inserts and R_IntRecordCnt attempted ones; both are reset
            ' right after the transaction starts.
            R_IntErr = 0
            R_IntRecordCnt = 0
            ' The header row goes in first, its column list joined with the values built from the
            ' first row.
            R_CmdOLEWrite = New System.Data.OleDb.OleDbCommand( _
                            R_StrSqlColumns & R_StrSqlValues, PubCnectTemp1)
            R_CmdOLEWrite.Transaction = R_tranDat4

            Try
                R_CmdOLEWrite.ExecuteNonQuery()
            Catch
                R_IntErr += 1
            End Try
            R_CmdOLEWrite.Dispose()
            R_IntRecordCnt += 1
            ' Detail rows are inserted only after the header succeeded; buffer entries that are
            ' blank after trimming are skipped.
            If R_IntErr = 0 Then
                For R_Si2 = 1 To UBound(ObjstrDat2)
                    If Trim(ObjstrDat2(R_Si2) & Space(1)) <> "" Then
                        R_CmdOLEWrite = New System.Data.OleDb.OleDbCommand( _
                        R_StrSqlColumns2 & ObjstrDat2(R_Si2), PubCnectTemp1)
                        R_CmdOLEWrite.Transaction = R_tranDat4

                        Try
                            R_CmdOLEWrite.ExecuteNonQuery()
                        Catch
                            R_IntErr += 1
                        End Try
                        R_CmdOLEWrite.Dispose()
                        R_IntRecordCnt += 1
                    End If
                Next
            End If

            ' One failed insert of any kind rolls back the whole transaction, header included, and
            ' the function returns False.
            If R_IntErr > 0 Then
                R_tranDat4.Rollback()

            ElseIf R_IntRecordCnt > 0 Then
                R_tranDat4.Commit()
                R_Blnvalue = True
            End If

            '一時Mdbクローズ
            If R_BlnTmpMdb1Kokai Then
                ' The temp database is closed only when this call opened it, whether the
                ' transaction was committed or rolled back.
                S_JetMdbCloseTempMdb1()
            End If

        End If  'R_Cnt(0になる)

' Every early exit jumps here with R_Blnvalue still False, so True is returned only after the
' commit.
Inta:
        Return R_Blnvalue

    End Function

End Module
