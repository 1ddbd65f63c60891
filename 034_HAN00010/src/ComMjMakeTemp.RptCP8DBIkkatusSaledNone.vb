Partial Module ComMjMakeTemp
    ''' <summary>
    ''' Builds invoice rows for customers with no sales this month who still have a carried balance
    ''' or payments. It writes one header row per customer to TmpRptHANA4WPMain and page-padded
    ''' detail rows to TmpRptHANA4WPSub, all in one transaction. It returns the number of customers
    ''' written. It returns 0 when the type mode is not handled, no customer qualifies, the temp
    ''' database cannot be opened, or nothing was committed.
    ''' </summary>
    Function P_MakeTmpRptCP8DB_IkkatusSaledNone(ByVal InStrTargetYYYY As String, ByVal InStrTargetMM As String, ByVal InIntDateMode As Integer, ByVal InIntTypeMode As Integer, _
                                     ByVal InStrNyukinYYYYMMDD As String, ByRef OutStrNyukinAddTableIndex() As String, ByRef OutStrNyukinDelTableIndex() As String, ByVal InStrPrintMode As String) As Integer
        ' Stays 0 unless the final commit runs. Each Exit Function above the end returns the
        ' function's own Integer default of 0, not this variable.
        Dim IntRtn As Integer = 0
        ' Records that this call opened the temp database itself, which makes this call
        ' responsible for closing it at the end.
        Dim BlnOpenMode As Boolean
        Dim DteGetTime As Date
        Dim StrTitleDate As String
        Dim ObjOleCommand As OleDb.OleDbCommand
        Dim ObjOleDataReader As OleDb.OleDbDataReader
        Dim IntCntCustomerCd As Integer
        ' The customer-level arrays from here to DblIkkatsuTaxKin are parallel. One index means
        ' one qualifying customer in all of them, and they grow together inside the read loop.
        Dim StrCustomerCd() As String
        Dim StrDummy() As String
        Dim StrDateSaled() As String
        Dim IntCustomerCd() As Integer
        Dim StrCustomerName() As String
        Dim StrCustomerKana() As String
        Dim StrCustomerGroupName() As String
        Dim StrCustomerStaffName() As String
        Dim StrCutomerCityCd() As String
        Dim StrCutomerPostNo() As String
        Dim StrCutomerAddress1() As String
        Dim StrCutomerAddress2() As String
        Dim StrCutomerAddress3() As String
        Dim StrCutomerTelNoView() As String
        Dim strNotes() As String
        Dim StrStaffName() As String
        ' Always set to 0 below. It is written into the StaffCd column of the header row.
        Dim ManShoriKbn() As Integer
        Dim StrHanbaiKbnNm() As String
        Dim StrBillingCd() As String

        Dim StrYobiMemo0() As String
        Dim StrYobiMemo1() As String
        Dim StrYobiMemo2() As String
        Dim StrYobiMemo3() As String
        Dim StrYobiMemo4() As String
        Dim StrYobiMemo5() As String
        Dim StrYobiMemo6() As String
        Dim StrYobiMemo7() As String
        Dim StrYobiMemo8() As String
        Dim StrYobiMemo9() As String

        Dim DblIkkatsuZenkai() As Double
        Dim DblIkkatsuNyukin() As Double
        Dim DblIkkatsuZan() As Double
        Dim DblIkkatsuUri() As Double
        Dim DblIkkatsuSeikyu() As Double
        Dim DblIkkatsuTaxKin() As Double

        ' Working values for the current customer only: the carried amount read from the
        ' receivable row and the payment total from the lookup. Both are overwritten for every
        ' row.
        Dim DblIkkatsuZen As Double
        Dim DblIkkatsuNyu As Double

        Dim StrKbnCustomer As String
        Dim StrCustomerAddress1 As String
        Dim StrCustomerAddress2 As String
        Dim StrCustomerAddress3 As String
        Dim StrBanchi As String
        Dim StrBuillName As String
        Dim StrRoomNo As String

        Dim IntCntCustomerIpCd As Integer
        ' The line-level arrays from here to StrIPDateSaled are parallel by detail-line index.
        ' That index is independent of the customer index, although here each customer adds
        ' exactly one line.
        Dim StrCustomerIPCd() As String
        Dim IntCustomerIpGyo() As Integer
        Dim IntCustomerIpCd() As Integer
        Dim intDummy() As Integer
        Dim StrIPGrp1() As String
        Dim StrIPGrp2() As String
        Dim StrIPGrp3() As String
        Dim StrIPGrp4() As String
        Dim StrIPHinmei() As String
        Dim StrIPPrice() As String
        Dim StrIPSuryo() As String
        Dim StrIPTanni() As String
        Dim StrIPBuhinMoney() As String
        Dim StrIPGijutsuMoney() As String
        Dim StrIPShohiyoMoney() As String
        Dim DblIpKazei() As Double
        Dim DblIpNebiki() As Double
        Dim DblIpHiKazei() As Double
        Dim DblIpKazeiTax() As Double
        Dim StrIpTaxKbn() As String
        Dim DblIpTaxRitsu() As Double
        Dim DblIpSeikyuMem() As Double
        Dim DblIpNyukinMem() As Double
        Dim StrIPDateSaled() As String

        ' Output buffers of the payment lookup for one customer. They are read from index 1 and
        ' copied into the caller's add and delete lists.
        Dim StrNyukinYYYYMMDD() As String
        Dim IntNyukinLiNo() As Integer
        Dim StrNyukinDelTableIndexYYYYMMDD() As String
        Dim IntDeleteLiNo() As Integer

        Dim StrWk As String
        Dim IntCnt As Integer
        Dim IntCntK As Integer
        ' StrSQL1 holds the VALUES tails for the detail table, including filler rows. StrInsertSQL
        ' holds one tail per header row. Index 0 of each stays unused.
        Dim StrSQL1() As String
        Dim StrInsertSQL() As String
        ' Column-list prefixes ending in "values (". Each tail is appended to one of them to make
        ' a complete INSERT.
        Dim StrInsertIpSQL1 As String
        Dim StrInsertKkSQL1 As String
        Dim ObjTrn As OleDb.OleDbTransaction
        Dim ObjOleCommand1 As OleDb.OleDbCommand
        Dim ObjOleCommand2 As OleDb.OleDbCommand
        ' Checked before the detail inserts and before commit. It starts at 0 and nothing in this
        ' function raises it.
        Dim IntRtError As Integer
        ' Counts every INSERT executed, header and detail together. A count above 0 is what allows
        ' the commit.
        Dim IntRtPRow As Integer
        ' Counts detail rows walked. It is never reset, so it equals 1 only on the first row,
        ' which seeds IntCntIpFrom.
        Dim IntCntIPK As Integer
        ' Line number within the current page of the current customer. It is 0 before that
        ' customer's first line and is written to the BlcNo column.
        Dim IntLineRototed As Integer
        ' Page number of the current customer, restarting at 1 for each customer.
        Dim IntPageRotate As Integer
        Dim IntLineMaxOfPage As Integer
        ' Customer code whose lines are being laid out. A row with a different code triggers
        ' padding of this customer's page.
        Dim IntCntIpFrom As Integer
        Dim DblPageMaxMei As Double
        Dim IntCntI As Integer
        ' Running counts for the caller's delete and add lists. Both lists keep index 0 empty, so
        ' each count equals the UBound of its list.
        Dim IntDeleteRecCnt As Integer
        Dim IntNyukinLiDataCnt As Integer
        Dim IntRtCnt As Integer

        Dim StrZKNr As String = "内消費税等"
        Dim StrHonTaxInfo As String = "※金額は税込金額です。"
        Dim StrTargetDate As String
        Dim StrUrikakeTable As String
        Dim StrTransTargetTable As String
        Dim StrTransWhere As String
        Dim StrTransOrderBy As String

        Dim StrCommSql As String

        Dim DblVatriAt As Double

        ' Builds a date string from the first day of the target month through P_GetDateFinishDay
        ' and P_DateFormat2.
        StrTargetDate = MjComStringProc.P_DateFormat2(MjComStringProc.P_GetDateFinishDay(InStrTargetYYYY & "/" & InStrTargetMM & "/01"), 201)
        ' The SELECT columns, the JOIN, the WHERE and the ORDER BY all take the receivable table
        ' name from this variable.
        StrUrikakeTable = "TblDtUrikakeDataCP8"

        '-----------------------------------------------
        'メイン請求先名称領域の１テーブル当り行数を設定
        '-----------------------------------------------
        Select Case InIntTypeMode
            ' Only these type modes are laid out here. Modes 201 to 204 use 33 or 28 lines per
            ' page, and modes 221, 222 and 224 use 41. Every other mode returns 0 before any data
            ' is read.
            Case 200 + 1, 200 + 2, 200 + 3, 200 + 4
                ' A missing ini entry reads as "0" and gives 33 lines. Any other value gives 28.
                If ComMjAPI.P_IniRead(PubStrCurrentPath + "margine.ini", ObjCnAppKeyHaedCP8DB & InIntTypeMode.ToString, ObjCnKeyRptType, "0") = "0" Then
                    IntLineMaxOfPage = 33
                Else
                    IntLineMaxOfPage = 28
                End If

                DblPageMaxMei = 410
            ' These three modes use a fixed 41 lines per page with no ini lookup.
            Case 200 + 21, 200 + 22, 200 + 24
                IntLineMaxOfPage = 41

                DblPageMaxMei = 372

            Case 200 + 5, 200 + 6, 200 + 7, 200 + 8, 200 + 9, 200 + 10, 200 + 11, 200 + 12, 200 + 13, 200 + 14, _
                200 + 15, 200 + 16, 200 + 17, 200 + 18, 200 + 19, 200 + 20, 200 + 23
                ' This explicit list ends the same way as Case Else. Nothing has been read or
                ' written, and the caller's ByRef arrays keep whatever they held.
                Exit Function
            Case Else
                ' Any mode outside 201 to 224 also leaves here, returning 0.
                Exit Function
        End Select

        'システム日付取得
        DteGetTime = Date.Now

        Dim DataArray() As String

        '-------------------
        '自社情報取得
        '-------------------
        StrWk = MjComTranslator.P_JishaJohoRead()
        ' Fields 0 to 14 and 16 of the company info are read below. The tab-separated string must
        ' have at least 17 fields, or indexing throws.
        DataArray = StrWk.Split(vbTab)

        Dim StrJishaFurikomi1 As String '自社情報_自動請求振込先
        Dim StrJishaFurikomi2 As String '自社情報_自動請求振込先
        Dim StrJishaFurikomi3 As String '自社情報_自動請求振込先
        Dim StrJishaFurikomi4 As String '自社情報_自動請求振込先
        Dim StrJishaFurikomi5 As String '自社情報_自動請求振込先

        ' The first transfer line is a fixed label, and the next four come from the company info.
        StrJishaFurikomi1 = "(お振込先)"
        ' The second transfer line is field 9, one space, then field 10.
        StrJishaFurikomi2 = DataArray(9) & Space(1) & DataArray(10) ' 自社情報_自動請求振込先口座1,口座番号1
        ' The third line puts field 14 before field 11, so these two are not in index order.
        StrJishaFurikomi3 = DataArray(14) & Space(1) & DataArray(11) ' 自社情報_自動請求振込先口座2,口座番号2
        ' The fourth and fifth lines are single fields, 12 and 13, with no joining.
        StrJishaFurikomi4 = DataArray(12) ' 自社情報_自動請求振込先口座３
        StrJishaFurikomi5 = DataArray(13) ' 自社情報_自動請求振込先口座４

        Dim StrJishaNm1 As String '自社情報_自社名称1
        Dim StrJishaNm2 As String '自社情報_自社名称2
        Dim StrJishaPostNo As String '自社情報_郵便番号
        Dim StrJishaAddress1 As String '自社情報_所在地１
        Dim StrJishaAddress2 As String '自社情報_所在地２
        Dim StrJishaAddress3 As String '自社情報_所在地３
        Dim StrJishaTelFax As String '自社情報_電話番号兼FAX
        Dim StrJishaNm3 As String 'ユーザー名称

        '自社名称
        StrJishaNm1 = DataArray(0)
        StrJishaNm2 = DataArray(1)

        '郵便番号
        StrJishaPostNo = "〒" & DataArray(2)

        '所在地
        StrWk = DataArray(3) & DataArray(4) & DataArray(5) & DataArray(6)

        If StrWk.Length <= 24 Then
            StrJishaAddress1 = StrWk
            StrJishaAddress2 = ""
            StrJishaAddress3 = ""

        Else
            StrWk = DataArray(3) & DataArray(4) & DataArray(5)

            If StrWk.Length <= 24 Then
                StrJishaAddress1 = StrWk
                ' Field 6 is prefixed with 24 full-width spaces, and the result is passed to
                ' P_GetStringRight with 23. StrConv with vbWide makes the padding spaces
                ' full-width like the address text.
                StrJishaAddress2 = MjComStringProc.P_GetStringRight(StrConv(Space(24), vbWide) & DataArray(6), 23)
                StrJishaAddress3 = ""
            Else
                StrJishaAddress1 = DataArray(3) & DataArray(4)
                StrJishaAddress2 = DataArray(5)
                StrJishaAddress3 = DataArray(6)
            End If
        End If

        '電話番号兼FAX
        StrJishaTelFax = DataArray(7) & Space(1) & DataArray(8)

        'ユーザー名称
        StrJishaNm3 = DataArray(16)

        'SQL文作成
        StrCommSql = "SELECT "

        ' Of the receivable columns, only CustomerCd and KonkaiSeikyuKin are read in the loop
        ' below. KonkaiSeikyuKin becomes the carried amount.
        StrCommSql = StrCommSql & StrUrikakeTable & ".CustomerCd,"
        StrCommSql = StrCommSql & StrUrikakeTable & ".KonkaiTargetYYYY, "
        StrCommSql = StrCommSql & StrUrikakeTable & ".KonkaiTargetMM, "
        StrCommSql = StrCommSql & StrUrikakeTable & ".KonkaiMaeSeikyuKin,"
        StrCommSql = StrCommSql & StrUrikakeTable & ".KonkaiNukinKin,"
        StrCommSql = StrCommSql & StrUrikakeTable & ".KonkaiKurikoshiKin,"
        StrCommSql = StrCommSql & StrUrikakeTable & ".KonkaiOkaiageKin,"
        StrCommSql = StrCommSql & StrUrikakeTable & ".KonkaiSeikyuTaxKin,"
        StrCommSql = StrCommSql & StrUrikakeTable & ".KonkaiSeikyuKin,"
        StrCommSql = StrCommSql & StrUrikakeTable & ".KonkaiTaxRitsu,"
        StrCommSql = StrCommSql & StrUrikakeTable & ".KonkaiTaxKbn,"
        StrCommSql = StrCommSql & StrUrikakeTable & ".KonkaiTaxHasuShori,"
        StrCommSql = StrCommSql & StrUrikakeTable & ".KonkaiBillDay, "

        ' Master columns are read back by these exact names, including the spelling CutomerName. A
        ' renamed column here makes the matching Item lookup below fail.
        StrCommSql = StrCommSql & "TblMfCustomer.KbnTraide, "                   '取引区分
        StrCommSql = StrCommSql & "TblMfCustomer.KbnCustomer, "      '顧客区分
        StrCommSql = StrCommSql & "TblMfCustomer.CutomerName, "     '名前
        StrCommSql = StrCommSql & "TblMfCustomer.CustomerKana, "                    '顧客カナ
        StrCommSql = StrCommSql & "TblMfCustomer.CustomerGroupName, "     '顧客組織名
        StrCommSql = StrCommSql & "TblMfCustomer.CustomerStaffName, "     '顧客担当者
        StrCommSql = StrCommSql & "TblMfCustomer.CityCd, "     '住所１（市区町村コード）
        StrCommSql = StrCommSql & "TblMfCustomer.PostNo, "     '住所１（郵便番号）
        StrCommSql = StrCommSql & "TblMfCustomer.ChoikiName, "     '住所２（町域）
        StrCommSql = StrCommSql & "TblMfCustomer.Banchi, "     '住所２（番地）
        StrCommSql = StrCommSql & "TblMfCustomer.BuillName, "     '住所３（建物名称）
        StrCommSql = StrCommSql & "TblMfCustomer.RoomNo, "     '住所３（部屋番号）
        StrCommSql = StrCommSql & "TblMfCustomer.PrefName, "     '住所１（都道府県）
        StrCommSql = StrCommSql & "TblMfCustomer.CityName "     '住所１（市区町村）

        ' This is a LEFT JOIN, so customer master columns can be DBNull. The ToString & Space(1)
        ' then Trim pattern used below turns those into empty strings.
        StrTransTargetTable = "FROM " & StrUrikakeTable _
                    & " LEFT JOIN TblMfCustomer ON " _
                    & StrUrikakeTable & ".CustomerCd = TblMfCustomer.CustomerCd "
        ' The only filter is the delete flag. No year or month condition is applied, so every
        ' non-deleted receivable row is considered, and rows sharing a customer code arrive next
        ' to each other.
        StrTransWhere = " WHERE(" & StrUrikakeTable & ".DeleteFlg='0') "
        ' The detail layout below relies on rows of one customer being consecutive. Keep this
        ' ORDER BY, or the break check will pad and restart pages in the wrong places.
        StrTransOrderBy = " ORDER BY " & StrUrikakeTable & ".CustomerCd;"

        'クエリー作成
        StrCommSql = StrCommSql & StrTransTargetTable & StrTransWhere & StrTransOrderBy

        ' The source query runs on the main connection PubCnDat. All inserts later go through
        ' PubCnectTemp1.
        ObjOleCommand = New OleDb.OleDbCommand(StrCommSql, PubCnDat)

        ' The reader stays open for the whole read loop. It is closed before the temp database is
        ' opened.
        ObjOleDataReader = ObjOleCommand.ExecuteReader()

        '読み込んだデータの件数
        IntCntCustomerCd = 0

        ' All per-customer and per-line arrays keep index 0 as an unused placeholder, and data
        ' starts at 1. UBound therefore equals the number of rows collected, which the insert
        ' loops rely on.
        ReDim StrCustomerCd(IntCntCustomerCd)
        ' Receives the return value of P_TopRightMake and is written to TopRight1.
        ReDim StrDummy(IntCntCustomerCd)
        ' Passed to P_TopRightMake for each customer and written to TopRight2 as it stands after
        ' that call.
        ReDim StrDateSaled(IntCntCustomerCd)
        ReDim IntCustomerCd(IntCntCustomerCd)
        ReDim StrCustomerName(IntCntCustomerCd)
        ReDim StrCustomerKana(IntCntCustomerCd)
        ReDim StrCustomerGroupName(IntCntCustomerCd)
        ReDim StrCustomerStaffName(IntCntCustomerCd)
        ReDim StrCutomerCityCd(IntCntCustomerCd)
        ReDim StrCutomerPostNo(IntCntCustomerCd)
        ReDim StrCutomerAddress1(IntCntCustomerCd)
        ReDim StrCutomerAddress2(IntCntCustomerCd)
        ReDim StrCutomerAddress3(IntCntCustomerCd)
        ReDim StrCutomerTelNoView(IntCntCustomerCd)
        ReDim strNotes(IntCntCustomerCd)
        ReDim StrStaffName(IntCntCustomerCd)
        ReDim ManShoriKbn(IntCntCustomerCd)
        ReDim StrHanbaiKbnNm(IntCntCustomerCd)
        ReDim StrBillingCd(IntCntCustomerCd)

        ' Only YobiMemo0 is given a value in the loop, the title date. YobiMemo2 gets a run tag
        ' prefixed at insert time. The rest go into the insert as they are.
        ReDim StrYobiMemo0(IntCntCustomerCd)
        ReDim StrYobiMemo1(IntCntCustomerCd)
        ReDim StrYobiMemo2(IntCntCustomerCd)
        ReDim StrYobiMemo3(IntCntCustomerCd)
        ReDim StrYobiMemo4(IntCntCustomerCd)
        ReDim StrYobiMemo5(IntCntCustomerCd)
        ReDim StrYobiMemo6(IntCntCustomerCd)
        ReDim StrYobiMemo7(IntCntCustomerCd)
        ReDim StrYobiMemo8(IntCntCustomerCd)
        ReDim StrYobiMemo9(IntCntCustomerCd)

        ' Per-customer amounts written to the Ikkatsu header columns. They are filled at the same
        ' index as the customer code.
        ReDim DblIkkatsuZenkai(IntCntCustomerCd)
        ReDim DblIkkatsuNyukin(IntCntCustomerCd)
        ReDim DblIkkatsuZan(IntCntCustomerCd)
        ReDim DblIkkatsuUri(IntCntCustomerCd)
        ReDim DblIkkatsuSeikyu(IntCntCustomerCd)
        ReDim DblIkkatsuTaxKin(IntCntCustomerCd)

        ' The detail-line count starts separately from the customer count, and both begin with
        ' only the placeholder slot.
        IntCntCustomerIpCd = 0

        ReDim StrCustomerIPCd(IntCntCustomerIpCd)
        ReDim IntCustomerIpGyo(IntCntCustomerIpCd)
        ReDim IntCustomerIpCd(IntCntCustomerIpCd)
        ReDim intDummy(IntCntCustomerIpCd)
        ReDim StrIPGrp1(IntCntCustomerIpCd)
        ReDim StrIPGrp2(IntCntCustomerIpCd)
        ReDim StrIPGrp3(IntCntCustomerIpCd)
        ReDim StrIPGrp4(IntCntCustomerIpCd)
        ReDim StrIPHinmei(IntCntCustomerIpCd)
        ReDim StrIPPrice(IntCntCustomerIpCd)
        ReDim StrIPSuryo(IntCntCustomerIpCd)
        ReDim StrIPTanni(IntCntCustomerIpCd)
        ReDim StrIPBuhinMoney(IntCntCustomerIpCd)
        ReDim StrIPGijutsuMoney(IntCntCustomerIpCd)
        ReDim StrIPShohiyoMoney(IntCntCustomerIpCd)
        ReDim DblIpKazei(IntCntCustomerIpCd)
        ReDim DblIpNebiki(IntCntCustomerIpCd)
        ReDim DblIpHiKazei(IntCntCustomerIpCd)
        ReDim DblIpKazeiTax(IntCntCustomerIpCd)
        ReDim StrIpTaxKbn(IntCntCustomerIpCd)
        ReDim DblIpTaxRitsu(IntCntCustomerIpCd)
        ReDim DblIpSeikyuMem(IntCntCustomerIpCd)
        ReDim DblIpNyukinMem(IntCntCustomerIpCd)
        ReDim StrIPDateSaled(IntCntCustomerIpCd)

        ' IntCntIpFrom is reset again before the layout loop. Its value here matters only if no
        ' rows are read.
        IntCntIpFrom = 0
        IntNyukinLiDataCnt = 0
        ' The caller's output arrays are discarded and rebuilt from scratch. For unhandled type
        ' modes the function exits earlier and leaves them untouched. They are already filled
        ' before the temp database is opened, so the caller still receives them when that open
        ' fails and 0 is returned.
        ReDim OutStrNyukinAddTableIndex(IntNyukinLiDataCnt)
        IntDeleteRecCnt = 0
        ReDim OutStrNyukinDelTableIndex(IntDeleteRecCnt)
        ' One pass per receivable row. Rows of a customer that already has a header row in the
        ' temp table, or that has a zero carried amount and zero payments, add nothing.
        Do Until ObjOleDataReader.Read() = False
            If ObjOleDataReader.HasRows = True Then
                ' Customers that already have a header row in the temp table are skipped, so this
                ' pass only adds customers not yet written. The customer code is placed in the
                ' WHERE clause unquoted, so it must be numeric.
                IntRtCnt = P_GetRecCountTemp1("TmpRptHANA4WPMain", "WHERE(OrderNo=" & ObjOleDataReader.Item("CustomerCd").ToString & ") ")
                'テンポラリにデータがない場合
                If IntRtCnt = 0 Then

                    ReDim StrNyukinYYYYMMDD(0)
                    ReDim IntNyukinLiNo(0)
                    ReDim StrNyukinDelTableIndexYYYYMMDD(0)
                    ReDim IntDeleteLiNo(0)

                    ' Returns the payment total for the customer. It also fills the add and delete
                    ' index arrays, which this code reads from index 1. They were reset to a
                    ' single element just above so that entries from the previous customer cannot
                    ' leak in.
                    DblIkkatsuNyu = MjComTranslator.P_GetTransDtUrikakeNyukinSumOutIndex(ObjOleDataReader.Item("CustomerCd").ToString, _
                                                                    InStrTargetYYYY, InStrTargetMM, InStrNyukinYYYYMMDD, StrNyukinYYYYMMDD, IntNyukinLiNo, _
                                                                    StrNyukinDelTableIndexYYYYMMDD, IntDeleteLiNo)

                    '今回請求額が数値の場合
                    If IsNumeric(ObjOleDataReader.Item("KonkaiSeikyuKin").ToString) Then
                        ' A DBNull amount becomes an empty string, fails IsNumeric and is treated
                        ' as 0, like any non-numeric text.
                        DblIkkatsuZen = CDbl(ObjOleDataReader.Item("KonkaiSeikyuKin").ToString)
                    Else
                        DblIkkatsuZen = 0
                    End If

                    ' A customer with neither a carried amount nor payments gets no invoice. This
                    ' check comes after the payment lookup, so any payment indexes returned for a
                    ' skipped customer are dropped and never reach the output lists.
                    If DblIkkatsuZen = 0 And DblIkkatsuNyu = 0 Then
                        Continue Do
                    End If

                    ' Each entry appended to the output lists is "customer code<TAB>date
                    ' string<TAB>line number". Index 0 stays unused, so UBound equals the entry
                    ' count.
                    If UBound(StrNyukinYYYYMMDD) > 0 Then
                        ' Example: a lookup returning two add entries for customer 15 while three
                        ' entries already exist moves the count from 3 to 5. Entries 4 and 5 both
                        ' start with "15" and a tab.
                        For IntCnt = 1 To UBound(StrNyukinYYYYMMDD)

                            ' Each append grows the list by exactly one, so entries from all
                            ' customers accumulate in read order.
                            IntNyukinLiDataCnt = IntNyukinLiDataCnt + 1
                            ReDim Preserve OutStrNyukinAddTableIndex(IntNyukinLiDataCnt)
                            OutStrNyukinAddTableIndex(IntNyukinLiDataCnt) = ObjOleDataReader.Item("CustomerCd").ToString & vbTab & StrNyukinYYYYMMDD(IntCnt) & vbTab & IntNyukinLiNo(IntCnt)

                        Next
                    End If
                    ' The delete list is built the same way as the add list, with its own counter.
                    If UBound(StrNyukinDelTableIndexYYYYMMDD) > 0 Then
                        For IntCnt = 1 To UBound(StrNyukinDelTableIndexYYYYMMDD)

                            IntDeleteRecCnt = IntDeleteRecCnt + 1
                            ReDim Preserve OutStrNyukinDelTableIndex(IntDeleteRecCnt)
                            OutStrNyukinDelTableIndex(IntDeleteRecCnt) = ObjOleDataReader.Item("CustomerCd").ToString & vbTab & StrNyukinDelTableIndexYYYYMMDD(IntCnt) & vbTab & IntDeleteLiNo(IntCnt)

                        Next
                    End If

                    ' All customer arrays are resized to the new count before any of them is
                    ' written, so every array has a slot at the same index.
                    IntCntCustomerCd = IntCntCustomerCd + 1
                    ReDim Preserve StrCustomerCd(IntCntCustomerCd)          '顧客コード
                    ReDim Preserve StrDummy(IntCntCustomerCd)
                    ReDim Preserve StrDateSaled(IntCntCustomerCd)
                    ReDim Preserve IntCustomerCd(IntCntCustomerCd)
                    ReDim Preserve StrCustomerName(IntCntCustomerCd)
                    ReDim Preserve StrCustomerKana(IntCntCustomerCd)
                    ReDim Preserve StrCustomerGroupName(IntCntCustomerCd)
                    ReDim Preserve StrCustomerStaffName(IntCntCustomerCd)
                    ReDim Preserve StrCutomerCityCd(IntCntCustomerCd)
                    ReDim Preserve StrCutomerPostNo(IntCntCustomerCd)
                    ReDim Preserve StrCutomerAddress1(IntCntCustomerCd)
                    ReDim Preserve StrCutomerAddress2(IntCntCustomerCd)
                    ReDim Preserve StrCutomerAddress3(IntCntCustomerCd)
                    ReDim Preserve StrCutomerTelNoView(IntCntCustomerCd)
                    ReDim Preserve strNotes(IntCntCustomerCd)
                    ReDim Preserve StrStaffName(IntCntCustomerCd)
                    ReDim Preserve ManShoriKbn(IntCntCustomerCd)
                    ReDim Preserve StrHanbaiKbnNm(IntCntCustomerCd)
                    ReDim Preserve StrBillingCd(IntCntCustomerCd)

                    ReDim Preserve StrYobiMemo0(IntCntCustomerCd)
                    ReDim Preserve StrYobiMemo1(IntCntCustomerCd)
                    ReDim Preserve StrYobiMemo2(IntCntCustomerCd)
                    ReDim Preserve StrYobiMemo3(IntCntCustomerCd)
                    ReDim Preserve StrYobiMemo4(IntCntCustomerCd)
                    ReDim Preserve StrYobiMemo5(IntCntCustomerCd)
                    ReDim Preserve StrYobiMemo6(IntCntCustomerCd)
                    ReDim Preserve StrYobiMemo7(IntCntCustomerCd)
                    ReDim Preserve StrYobiMemo8(IntCntCustomerCd)
                    ReDim Preserve StrYobiMemo9(IntCntCustomerCd)
                    ReDim Preserve DblIkkatsuZenkai(IntCntCustomerCd)
                    ReDim Preserve DblIkkatsuNyukin(IntCntCustomerCd)
                    ReDim Preserve DblIkkatsuZan(IntCntCustomerCd)
                    ReDim Preserve DblIkkatsuUri(IntCntCustomerCd)
                    ReDim Preserve DblIkkatsuSeikyu(IntCntCustomerCd)
                    ReDim Preserve DblIkkatsuTaxKin(IntCntCustomerCd)

                    ' Example: when 20,000 was billed and 20,000 paid, neither value is 0, so the
                    ' customer is kept, and the balance and billed total are both 0.
                    DblIkkatsuZenkai(IntCntCustomerCd) = DblIkkatsuZen
                    DblIkkatsuNyukin(IntCntCustomerCd) = DblIkkatsuNyu
                    ' Balance is the previous billed amount minus payments. Sales and tax are
                    ' always 0 here, so the billed total equals the balance. Example: 50,000
                    ' billed before and 20,000 paid gives 30,000 balance and 30,000 billed. If
                    ' payments exceed the previous amount, the balance goes negative.
                    DblIkkatsuZan(IntCntCustomerCd) = DblIkkatsuZenkai(IntCntCustomerCd) - DblIkkatsuNyukin(IntCntCustomerCd)
                    DblIkkatsuUri(IntCntCustomerCd) = 0
                    DblIkkatsuSeikyu(IntCntCustomerCd) = DblIkkatsuZan(IntCntCustomerCd) + DblIkkatsuUri(IntCntCustomerCd)
                    DblIkkatsuTaxKin(IntCntCustomerCd) = 0

                    ' The billing code is the customer code itself. It goes into the BillingCd
                    ' column, and P_TopRightMake receives it.
                    StrCustomerCd(IntCntCustomerCd) = ObjOleDataReader.Item("CustomerCd").ToString
                    StrBillingCd(IntCntCustomerCd) = ObjOleDataReader.Item("CustomerCd").ToString '請求先コード退避

                    ' CInt throws when the customer code is empty or not a valid integer. Every
                    ' customer reaching this point must have a numeric code, and the later break
                    ' check depends on that too.
                    IntCustomerCd(IntCntCustomerCd) = CInt(Trim(ObjOleDataReader.Item("CustomerCd").ToString & Space(1)))

                    'タイトル日付成形
                    StrTitleDate = ""
                    ' StrTitleDate is cleared just before this call, so YobiMemo0 never carries
                    ' the previous customer's title date.
                    StrDummy(IntCntCustomerCd) = P_TopRightMake(InIntDateMode, StrBillingCd(IntCntCustomerCd), InStrTargetYYYY, InStrTargetMM, "", InIntTypeMode, "", StrTitleDate, StrDateSaled(IntCntCustomerCd))
                    ' The title date produced for this customer by P_TopRightMake is stored as
                    ' YobiMemo0.
                    StrYobiMemo0(IntCntCustomerCd) = StrTitleDate

                    ' The trailing space and Trim turn a DBNull from the LEFT JOIN into an empty
                    ' string. Every master field is read this way.
                    StrCustomerName(IntCntCustomerCd) = Trim(ObjOleDataReader.Item("CutomerName").ToString & Space(1))
                    StrCustomerGroupName(IntCntCustomerCd) = Trim(ObjOleDataReader.Item("CustomerGroupName").ToString & Space(1))
                    StrCustomerStaffName(IntCntCustomerCd) = Trim(ObjOleDataReader.Item("CustomerStaffName").ToString & Space(1))
                    ' Only used to choose between the two honorifics when there is neither a group
                    ' nor a staff name.
                    StrKbnCustomer = Trim(ObjOleDataReader.Item("KbnCustomer").ToString & Space(1))
                    StrCustomerKana(IntCntCustomerCd) = Trim(ObjOleDataReader.Item("CustomerKana").ToString & Space(1))

                    ' The raw city code is also passed to P_GetTransCity to look up a prefecture
                    ' and city override.
                    StrCutomerCityCd(IntCntCustomerCd) = Trim(ObjOleDataReader.Item("CityCd").ToString & Space(1))
                    StrCutomerPostNo(IntCntCustomerCd) = Trim(ObjOleDataReader.Item("PostNo").ToString & Space(1))
                    ' Despite their numbering, StrCustomerAddress3 holds the prefecture,
                    ' StrCustomerAddress2 the city and StrCustomerAddress1 the town. They are
                    ' joined in the order 3, 2, 1 below, so the address reads from prefecture
                    ' downward.
                    StrCustomerAddress3 = Trim(ObjOleDataReader.Item("PrefName").ToString & Space(1))
                    StrCustomerAddress2 = Trim(ObjOleDataReader.Item("CityName").ToString & Space(1))

                    '自治体特例処理　都道府県と市区町村を上書きする
                    StrWk = MjComTranslator.P_GetTransCity(ObjOleDataReader.Item("CityCd").ToString, 1)
                    ' The override applies only when the lookup returns non-blank text.
                    If Trim(StrWk & Space(1)) <> "" Then
                        ' DataArray is reused for the city override. The company fields were
                        ' already copied into their own variables above, so overwriting it does
                        ' not affect them.
                        DataArray = StrWk.Split(vbTab)
                        ' At least two tab-separated fields are needed, and the prefecture and
                        ' city are replaced together. A single-field result leaves the master
                        ' values in place.
                        If UBound(DataArray) >= 1 Then
                            StrCustomerAddress3 = DataArray(0)
                            StrCustomerAddress2 = DataArray(1)
                        End If
                    End If

                    ' Town, lot number, building and room are trimmed here, so the joins below add
                    ' no stray spaces.
                    StrCustomerAddress1 = Trim(ObjOleDataReader.Item("ChoikiName").ToString & Space(1))  '住所２（町域）
                    StrBanchi = Trim(ObjOleDataReader.Item("Banchi").ToString & Space(1)) '住所２（番地）
                    StrBuillName = Trim(ObjOleDataReader.Item("BuillName").ToString & Space(1)) '住所３（建物名称）
                    StrRoomNo = Trim(ObjOleDataReader.Item("RoomNo").ToString & Space(1)) '住所３（部屋番号）
                    ' Exactly one honorific is printed. With no group and no staff name, the
                    ' customer name gets " 御中", or " 様" when KbnCustomer is "1". With a group but
                    ' no staff, the group gets " 御中". With a staff name, the staff gets " 様" and
                    ' the group stays bare.
                    If Trim(StrCustomerGroupName(IntCntCustomerCd) & Space(1)) = "" And Trim(StrCustomerStaffName(IntCntCustomerCd) & Space(1)) = "" Then
                        If StrKbnCustomer <> "1" Then
                            StrCustomerName(IntCntCustomerCd) = Trim(StrCustomerName(IntCntCustomerCd) & Space(1)) & " 御中"
                        Else
                            StrCustomerName(IntCntCustomerCd) = Trim(StrCustomerName(IntCntCustomerCd) & Space(1)) & " 様"
                        End If
                    Else
                        StrCustomerName(IntCntCustomerCd) = Trim(StrCustomerName(IntCntCustomerCd) & Space(1))
                    End If

                    If Trim(StrCustomerGroupName(IntCntCustomerCd) & Space(1)) <> "" Then
                        If Trim(StrCustomerStaffName(IntCntCustomerCd) & Space(1)) = "" Then
                            StrCustomerGroupName(IntCntCustomerCd) = Trim(StrCustomerGroupName(IntCntCustomerCd) & Space(1)) & " 御中"
                        Else
                            StrCustomerGroupName(IntCntCustomerCd) = Trim(StrCustomerGroupName(IntCntCustomerCd) & Space(1))
                        End If
                    Else
                        ' A blank group is stored as an empty string, so the group column carries
                        ' no honorific.
                        StrCustomerGroupName(IntCntCustomerCd) = ""
                    End If

                    If Trim(StrCustomerStaffName(IntCntCustomerCd) & Space(1)) <> "" Then
                        StrCustomerStaffName(IntCntCustomerCd) = Trim(StrCustomerStaffName(IntCntCustomerCd) & Space(1)) & " 様"
                    End If

                    ' The postal mark is added after P_GetPostNoFormat, so an empty postal code
                    ' still prints the mark.
                    StrCutomerPostNo(IntCntCustomerCd) = "〒" & MjComStringProc.P_GetPostNoFormat(StrCutomerPostNo(IntCntCustomerCd))
                    StrWk = Trim(StrCustomerAddress3 & Space(1)) & Trim(StrCustomerAddress2 & Space(1)) & Trim(StrCustomerAddress1 & Space(1)) & Trim(StrBanchi & Space(1))
                    '住所
                    If StrWk.Length <= 24 Then
                        StrCutomerAddress1(IntCntCustomerCd) = StrWk
                        StrCutomerAddress2(IntCntCustomerCd) = Trim(StrBuillName & Space(1)) & Trim(StrRoomNo & Space(1))
                        StrCutomerAddress3(IntCntCustomerCd) = ""

                    Else
                        StrWk = Trim(StrCustomerAddress3 & Space(1)) & Trim(StrCustomerAddress2 & Space(1)) & Trim(StrCustomerAddress1 & Space(1))

                        If StrWk.Length <= 24 Then
                            StrCutomerAddress1(IntCntCustomerCd) = StrWk
                            ' The lot is padded in the same way as the company address's second
                            ' line: 24 full-width spaces passed to P_GetStringRight with 23.
                            StrCutomerAddress2(IntCntCustomerCd) = MjComStringProc.P_GetStringRight(StrConv(Space(24), vbWide) & Trim(StrBanchi & Space(1)), 23)
                            StrCutomerAddress3(IntCntCustomerCd) = Trim(StrBuillName & Space(1)) & Trim(StrRoomNo & Space(1))

                        Else
                            ' When even prefecture, city and town exceed 24, the split becomes
                            ' prefecture and city, town and lot, then building and room, with no
                            ' further length checks.
                            StrCutomerAddress1(IntCntCustomerCd) = Trim(StrCustomerAddress3 & Space(1)) & Trim(StrCustomerAddress2 & Space(1))
                            StrCutomerAddress2(IntCntCustomerCd) = Trim(StrCustomerAddress1 & Space(1)) & Trim(StrBanchi & Space(1))
                            StrCutomerAddress3(IntCntCustomerCd) = Trim(StrBuillName & Space(1)) & Trim(StrRoomNo & Space(1))

                        End If
                    End If

                    ' These header fields are blank or zero for a no-sales invoice. Notes and
                    ' StaffName go in as empty strings, and ManShoriKbn goes in as 0.
                    strNotes(IntCntCustomerCd) = ""
                    StrStaffName(IntCntCustomerCd) = ""
                    ManShoriKbn(IntCntCustomerCd) = 0
                    StrHanbaiKbnNm(IntCntCustomerCd) = ""

                    ' Each qualifying customer gets exactly one detail line, the carried-amount
                    ' line. Its amount is the balance after payments.
                    IntCntCustomerIpCd = IntCntCustomerIpCd + 1
                    ' Every line array is grown before the new line's values are set, so all of
                    ' them share the index just added.
                    ReDim Preserve StrCustomerIPCd(IntCntCustomerIpCd)
                    ReDim Preserve IntCustomerIpGyo(IntCntCustomerIpCd)
                    ReDim Preserve IntCustomerIpCd(IntCntCustomerIpCd)
                    ReDim Preserve intDummy(IntCntCustomerIpCd)
                    ReDim Preserve StrIPGrp1(IntCntCustomerIpCd)
                    ReDim Preserve StrIPGrp2(IntCntCustomerIpCd)
                    ReDim Preserve StrIPGrp3(IntCntCustomerIpCd)
                    ReDim Preserve StrIPGrp4(IntCntCustomerIpCd)
                    ReDim Preserve StrIPHinmei(IntCntCustomerIpCd)
                    ReDim Preserve StrIPPrice(IntCntCustomerIpCd)
                    ReDim Preserve StrIPSuryo(IntCntCustomerIpCd)
                    ReDim Preserve StrIPTanni(IntCntCustomerIpCd)
                    ReDim Preserve StrIPBuhinMoney(IntCntCustomerIpCd)
                    ReDim Preserve StrIPGijutsuMoney(IntCntCustomerIpCd)
                    ReDim Preserve StrIPShohiyoMoney(IntCntCustomerIpCd)
                    ReDim Preserve DblIpKazei(IntCntCustomerIpCd)
                    ReDim Preserve DblIpNebiki(IntCntCustomerIpCd)
                    ReDim Preserve DblIpHiKazei(IntCntCustomerIpCd)
                    ReDim Preserve DblIpKazeiTax(IntCntCustomerIpCd)
                    ReDim Preserve StrIpTaxKbn(IntCntCustomerIpCd)
                    ReDim Preserve DblIpTaxRitsu(IntCntCustomerIpCd)
                    ReDim Preserve DblIpSeikyuMem(IntCntCustomerIpCd)
                    ReDim Preserve DblIpNyukinMem(IntCntCustomerIpCd)
                    ReDim Preserve StrIPDateSaled(IntCntCustomerIpCd)                  '処理年月

                    ' The detail row's OrderNo. It must match the header's OrderNo, which is the
                    ' same customer code.
                    StrCustomerIPCd(IntCntCustomerIpCd) = ObjOleDataReader.Item("CustomerCd").ToString '顧客コード
                    ' Written to MfShohinIdKey as 0, since this line is not a product.
                    intDummy(IntCntCustomerIpCd) = 0
                    ' Written to the DateSaled column as an empty quoted string.
                    StrIPDateSaled(IntCntCustomerIpCd) = ""

                    IntCustomerIpGyo(IntCntCustomerIpCd) = IntCntCustomerIpCd   '行(整数 999)
                    ' Written to the BlcNoSub column. Line position within the page comes from the
                    ' layout loop, not from this array.
                    IntCustomerIpCd(IntCntCustomerIpCd) = 1

                    ' All four tax and discount amounts of the line are 0.
                    DblIpKazei(IntCntCustomerIpCd) = 0
                    DblIpHiKazei(IntCntCustomerIpCd) = 0
                    DblIpNebiki(IntCntCustomerIpCd) = 0
                    DblIpKazeiTax(IntCntCustomerIpCd) = 0

                    ' The line's amount equals the header's balance. Example: 50,000 carried and
                    ' 20,000 paid gives 30,000 here.
                    DblIpSeikyuMem(IntCntCustomerIpCd) = DblIkkatsuZan(IntCntCustomerCd)

                    DblVatriAt = 0
                    ' No tax rate or tax class applies to the carried-balance line.
                    DblIpTaxRitsu(IntCntCustomerIpCd) = 0
                    StrIpTaxKbn(IntCntCustomerIpCd) = ""
                    ' This text becomes the HINMEI column. It is the only line text passed through
                    ' P_GetForDbSetString at insert time.
                    StrIPHinmei(IntCntCustomerIpCd) = "繰越額　※　今回のお買い上げはございません。　※"
                    ' The balance is formatted with grouping separators by P_NumFormatVB and
                    ' stored as text in the PRICE column.
                    StrIPPrice(IntCntCustomerIpCd) = MjComStringProc.P_NumFormatVB(DblIpSeikyuMem(IntCntCustomerIpCd), "#,###")

                    ' The quantity is a fixed text, written as it stands to the Suryo column.
                    StrIPSuryo(IntCntCustomerIpCd) = "1 式"

                End If
            End If
        Loop

        ' Closing the reader here frees the command before any temp-database work starts.
        ObjOleDataReader.Close()
        ObjOleCommand.Dispose()

        ' When no customer qualifies, the temp database is neither opened nor written, and 0 is
        ' returned.
        If IntCntCustomerCd <> 0 Then

            'Tmpテーブルに挿入処理-----------------------------------------------------------

            'Tmp1テーブルオープン
            If PubBlnOpenModeTemp1 = False Then
                ' Set before the open attempt. If the open fails, the function exits without
                ' trying to close.
                BlnOpenMode = True      '強制的にクローズする
                ' On open failure, the message is shown, the width-measuring form is closed, and 0
                ' is returned.
                If P_JetMdbOpenTempMdb1() = False Then
                    ' The message shows the full temp-database path so the failing file can be
                    ' identified.
                    Call ComMjMsgBox.S_MsgBox("データベースオープンエラー TEMP1" & vbCrLf & _
                            PubStrTmpFullName1, "S", 1)
                    My.Forms.ComFrmGetStringWIdth.Close()
                    Exit Function
                End If
            End If

            ' The values built for each header row must follow this column list exactly, in count
            ' and in order.
            StrInsertKkSQL1 = "INSERT INTO TmpRptHANA4WPMain"
            ' The header column list starts with OrderNo, then two top-right texts, then eleven
            ' vehicle columns before CustomerCd. The tails built below fill them in that order.
            StrInsertKkSQL1 = StrInsertKkSQL1 & " ("
            StrInsertKkSQL1 = StrInsertKkSQL1 & "OrderNo, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "TopRight1, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "TopRight2, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "CarNameCarKindNm, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "GradeType, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "Katashiki, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "TorokuNo, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "ShadaiBango, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "SokoKyori, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "KatashikiRuibetsuNo, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "ShonenTorokuGEEMM, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "DateShaken, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "GendokiKatashiki, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "DateToroku, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "CustomerCd, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "CutomerName, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "CustomerKana, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "CustomerGroupName, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "CustomerStaffName, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "CutomerCityCd, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "CutomerPostNo, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "CutomerAddress1, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "CutomerAddress2, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "CutomerAddress3, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "CutomerTelNoView, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "CodeView, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "CustomerCarId, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "Notes, "           '特記事項
            StrInsertKkSQL1 = StrInsertKkSQL1 & "StaffName, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "StaffCd, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "BuhinMoneyTotal, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "GijutsuMoneyTotal, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "ShohiyoMoneyTotal, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "TaxInfo, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "KazeiTotal, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "HikazeiTotal, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "ShohizeiMoney, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "TotalMoney, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "Furikomi1, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "Furikomi2, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "Furikomi3, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "Furikomi4, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "Furikomi5, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "JishaNm1, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "JishaNm2, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "JishaPostNo, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "JishaAdress1, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "JishaAdress2, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "JishaAdress3, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "JishaTelFax, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "UserNmTopInfo, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "HanbaiKbnNm, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "BillingCd, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "YobiMemo0, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "YobiMemo1, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "YobiMemo2, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "YobiMemo3, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "YobiMemo4, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "YobiMemo5, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "YobiMemo6, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "YobiMemo7, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "YobiMemo8, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "YobiMemo9, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "IkkatsuZenkai, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "IkkatsuNyukin, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "IkkatsuZan, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "IkkatsuUri, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "IkkatsuSeikyu, "
            StrInsertKkSQL1 = StrInsertKkSQL1 & "TaxRitsu, "                        '税額率
            StrInsertKkSQL1 = StrInsertKkSQL1 & "TaxKbn, "                        '税額区分
            StrInsertKkSQL1 = StrInsertKkSQL1 & "TaxHasuShori) "                        '税端数処理区分
            ' The prefix ends with the opening parenthesis. Each header tail ends with "0) " to
            ' close it.
            StrInsertKkSQL1 = StrInsertKkSQL1 & "values ("


            ' The detail column list. Each StrSQL1 tail and each filler row from
            ' P_SetMemberDataDefault must supply these columns in this order.
            StrInsertIpSQL1 = "INSERT INTO TmpRptHANA4WPSub"
            StrInsertIpSQL1 = StrInsertIpSQL1 & " ("
            StrInsertIpSQL1 = StrInsertIpSQL1 & "OrderNo, "
            StrInsertIpSQL1 = StrInsertIpSQL1 & "BlcNo, "
            StrInsertIpSQL1 = StrInsertIpSQL1 & "BlcNoSub, "
            StrInsertIpSQL1 = StrInsertIpSQL1 & "MfShohinIdKey, "
            StrInsertIpSQL1 = StrInsertIpSQL1 & "Grp1, "
            StrInsertIpSQL1 = StrInsertIpSQL1 & "Grp2, "
            StrInsertIpSQL1 = StrInsertIpSQL1 & "Grp3, "
            StrInsertIpSQL1 = StrInsertIpSQL1 & "Grp4, "
            StrInsertIpSQL1 = StrInsertIpSQL1 & "HINMEI, "
            StrInsertIpSQL1 = StrInsertIpSQL1 & "PRICE, "
            StrInsertIpSQL1 = StrInsertIpSQL1 & "Suryo, "
            StrInsertIpSQL1 = StrInsertIpSQL1 & "Unit, "
            StrInsertIpSQL1 = StrInsertIpSQL1 & "BuhinMoney, "
            StrInsertIpSQL1 = StrInsertIpSQL1 & "GijutsuMoney, "
            StrInsertIpSQL1 = StrInsertIpSQL1 & "ShohiyoMoney, "
            StrInsertIpSQL1 = StrInsertIpSQL1 & "Tax, "
            StrInsertIpSQL1 = StrInsertIpSQL1 & "Pages, "
            StrInsertIpSQL1 = StrInsertIpSQL1 & "MaxPages, "
            StrInsertIpSQL1 = StrInsertIpSQL1 & "IkkatsuKazeiMoney, "
            StrInsertIpSQL1 = StrInsertIpSQL1 & "IkkatsuNebiki, "
            StrInsertIpSQL1 = StrInsertIpSQL1 & "IkkatsuHiKazeiMoney, "
            StrInsertIpSQL1 = StrInsertIpSQL1 & "IkkatsuKazeiTax, "
            StrInsertIpSQL1 = StrInsertIpSQL1 & "IkkatsuTaxKbn, "
            StrInsertIpSQL1 = StrInsertIpSQL1 & "IkkatsuTaxRitsu, "
            StrInsertIpSQL1 = StrInsertIpSQL1 & "IkkatsuSeikyuMem, "
            StrInsertIpSQL1 = StrInsertIpSQL1 & "IkkatsuNyukinMem, "
            StrInsertIpSQL1 = StrInsertIpSQL1 & "DateSaled) "
            ' The prefix ends with the opening parenthesis. Each detail tail ends with "') " to
            ' close it.
            StrInsertIpSQL1 = StrInsertIpSQL1 & "values ("


            ' Index 0 stays unused, so header tail N belongs to customer N.
            ReDim StrInsertSQL(0)

            ' One tail per collected customer, built in customer-index order.
            For IntCnt = 1 To UBound(StrCustomerCd)

                ReDim Preserve StrInsertSQL(IntCnt)

                ' Order, top right texts, 11 empty vehicle columns, customer code, then the
                ' customer fields. OrderNo and CustomerCd are written unquoted and must be
                ' numeric.
                StrInsertSQL(IntCnt) = StrCustomerCd(IntCnt) & ", "
                ' Text values go through P_GetForDbSetString and are wrapped in single quotes.
                ' Numeric values are written bare.
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString(StrDummy(IntCnt)) & "', "
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString(StrDateSaled(IntCnt)) & "', "
                ' Eleven empty strings for the vehicle columns, from CarNameCarKindNm through
                ' DateToroku.
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'', "
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'', "
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'', "
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'', "
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'', "
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'', "
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'', "
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'', "
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'', "
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'', "
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'', "
                ' CustomerCd gets the integer parsed earlier, while OrderNo above gets the code
                ' text itself.
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & IntCustomerCd(IntCnt) & ", "
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString(StrCustomerName(IntCnt)) & "', "
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString(StrCustomerKana(IntCnt)) & "', "
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString(StrCustomerGroupName(IntCnt)) & "', "
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString(StrCustomerStaffName(IntCnt)) & "', "
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString(StrCutomerCityCd(IntCnt)) & "', "
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString(StrCutomerPostNo(IntCnt)) & "', "
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString(StrCutomerAddress1(IntCnt)) & "', "
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString(StrCutomerAddress2(IntCnt)) & "', "
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString(StrCutomerAddress3(IntCnt)) & "', "
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString(StrCutomerTelNoView(IntCnt)) & "', "
                ' CodeView is empty, and CustomerCarId is 0.
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'', "
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "0, "
                ' Notes and StaffName are always empty strings here. ManShoriKbn, written next, is
                ' always 0.
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString(strNotes(IntCnt)) & "', "
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString(StrStaffName(IntCnt)) & "', "
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "" & ManShoriKbn(IntCnt) & ", "
                ' Parts, labor and supplies totals and the tax info are empty. The four money
                ' totals are the string '0', because these invoices have no sales.
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'', "
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'', "
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'', "
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'', "
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'0', "
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'0', "
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'0', "
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'0', "
                ' The five transfer lines and the company block are the same for every header row.
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString(StrJishaFurikomi1) & "', " '自社情報_自動請求振込先
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString(StrJishaFurikomi2) & "', " '自社情報_自動請求振込先
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString(StrJishaFurikomi3) & "', " '自社情報_自動請求振込先
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString(StrJishaFurikomi4) & "', " '自社情報_自動請求振込先
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString(StrJishaFurikomi5) & "', " '自社情報_自動請求振込先
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString(StrJishaNm1) & "', " '自社情報_自社名称1
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString(StrJishaNm2) & "', " '自社情報_自社名称2
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString(StrJishaPostNo) & "', " '自社情報_郵便番号
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString(StrJishaAddress1) & "', " '自社情報_所在地１
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString(StrJishaAddress2) & "', " '自社情報_所在地２
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString(StrJishaAddress3) & "', " '自社情報_所在地３
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString(StrJishaTelFax) & "', " '自社情報_電話番号兼FAX
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString(StrJishaNm3) & "', " 'ユーザー名称
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString(StrHanbaiKbnNm(IntCnt)) & "', " '販売区分名称
                '請求先コード
                If IsNumeric(StrBillingCd(IntCnt)) Then
                    ' A numeric billing code goes in bare. Any other value is replaced by 0 so the
                    ' SQL stays numeric.
                    StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "" & StrBillingCd(IntCnt) & ", "
                Else
                    StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "0, "
                End If

                ' YobiMemo0 carries the title date from P_TopRightMake. YobiMemo1 goes in without
                ' a prefix.
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString(StrYobiMemo0(IntCnt)) & "', " '予備メモ0
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString(StrYobiMemo1(IntCnt)) & "', " '予備メモ1
                ' YobiMemo2 starts with a tag built from the run parameters: target year and
                ' month, date mode, type mode, a fixed "N" and the print mode, between angle
                ' brackets. Single quotes are doubled because the value is embedded in SQL text.
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'<" & Replace(InStrTargetYYYY, "'", "''") & Replace(InStrTargetMM, "'", "''") & "-" & InIntDateMode & "-" & InIntTypeMode & "-N-" & Replace(InStrPrintMode, "'", "''") & ">" & MjComStringProc.P_GetForDbSetString(StrYobiMemo2(IntCnt)) & "', " '予備メモ2
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString(StrYobiMemo3(IntCnt)) & "', " '予備メモ3
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString(StrYobiMemo4(IntCnt)) & "', " '予備メモ4
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString(StrYobiMemo5(IntCnt)) & "', " '予備メモ5
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString(StrYobiMemo6(IntCnt)) & "', " '予備メモ6
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString(StrYobiMemo7(IntCnt)) & "', " '予備メモ7
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString(StrYobiMemo8(IntCnt)) & "', " '予備メモ8
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "'" & MjComStringProc.P_GetForDbSetString(StrYobiMemo9(IntCnt)) & "', " '予備メモ9
                ' The five amounts go in bare, in the order of IkkatsuZenkai through IkkatsuSeikyu
                ' in the column list.
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "" & DblIkkatsuZenkai(IntCnt) & ", " '前回繰越額
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "" & DblIkkatsuNyukin(IntCnt) & ", " '入金額

                ' Example: 50,000 previous and 20,000 paid writes 50000, 20000, 30000, 0 and
                ' 30000.
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "" & DblIkkatsuZan(IntCnt) & ", " '残額
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "" & DblIkkatsuUri(IntCnt) & ", " '売上額
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "" & DblIkkatsuSeikyu(IntCnt) & ", " '請求額
                ' Tax rate, tax class and rounding class are all 0, since no tax is computed for a
                ' carried balance.
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "0, "
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "0, "
                ' This last value closes the VALUES parenthesis opened by the prefix.
                StrInsertSQL(IntCnt) = StrInsertSQL(IntCnt) & "0) "

            Next

            'ブレイク処理初期化
            IntCntK = 0
            ' Reset state for the page layout. IntCntK indexes StrSQL1, IntLineRototed and
            ' IntPageRotate track the position, and IntCntIpFrom holds the current customer.
            ReDim StrSQL1(IntCntK)
            IntCntIPK = 0
            IntPageRotate = 1
            IntLineRototed = 0
            ' IntCntCustomerCd is reused as a count of customers reached in the layout loop. It
            ' starts at 1 for the first customer.
            IntCntCustomerCd = 1
            IntCntIpFrom = 0

            For IntCnt = 1 To UBound(StrCustomerIPCd)
                IntCntK = IntCntK + 1
                ReDim Preserve StrSQL1(IntCntK)
                IntCntIPK = IntCntIPK + 1

                ' Seeds the current customer from the first line only. Later changes are picked up
                ' by the break check.
                If IntCntIPK = 1 Then
                    IntCntIpFrom = CInt(StrCustomerIPCd(IntCnt))
                End If

                ' Integer against String compares numerically, so codes that differ only in
                ' leading zeros count as the same customer and cause no break.
                If IntCntIpFrom <> StrCustomerIPCd(IntCnt) Then

                    ' Pads the previous customer's last page with filler lines up to the line
                    ' limit, so each customer's lines fill whole pages.
                    If IntLineRototed < IntLineMaxOfPage Then
                        For IntCntI = IntLineRototed + 1 To IntLineMaxOfPage
                            IntLineRototed = IntLineRototed + 1
                            ' Each filler row is written into the slot already reserved, and then
                            ' one more slot is reserved. After the loop, the spare slot receives
                            ' the current row.
                            StrSQL1(IntCntK) = P_SetMemberDataDefault(IntCntIpFrom.ToString, IntLineRototed, "0", IntPageRotate, 1)
                            IntCntK = IntCntK + 1
                            ReDim Preserve StrSQL1(IntCntK)
                        Next
                    End If
                    IntPageRotate = 1
                    IntLineRototed = 0
                    IntCntIpFrom = CInt(StrCustomerIPCd(IntCnt))

                    ' Counts customers reached during layout. The value is not read after the
                    ' loop.
                    IntCntCustomerCd = IntCntCustomerCd + 1
                End If

                IntLineRototed = IntLineRototed + 1 '行
                ' Rolls to a new page only when one customer code has more lines than a page
                ' holds, which can happen only when several consecutive rows share a code.
                If IntLineRototed > IntLineMaxOfPage Then
                    IntPageRotate = IntPageRotate + 1
                    IntLineRototed = 1

                End If
                ' Each detail tail begins with the customer code, the line number in the page,
                ' BlcNoSub and MfShohinIdKey.
                StrSQL1(IntCntK) = ""
                StrSQL1(IntCntK) = StrSQL1(IntCntK) & StrCustomerIPCd(IntCnt) & ", "
                ' The BlcNo column receives the line number within the current page.
                StrSQL1(IntCntK) = StrSQL1(IntCntK) & IntLineRototed & ", "
                StrSQL1(IntCntK) = StrSQL1(IntCntK) & IntCustomerIpCd(IntCnt) & ", "
                StrSQL1(IntCntK) = StrSQL1(IntCntK) & intDummy(IntCnt) & ", "

                ' Grp1 to Grp4, the unit and the three money strings are never assigned here. They
                ' stay Nothing, which concatenates as an empty string, giving ''.
                StrSQL1(IntCntK) = StrSQL1(IntCntK) & "'" & StrIPGrp1(IntCnt) & "', "
                StrSQL1(IntCntK) = StrSQL1(IntCntK) & "'" & StrIPGrp2(IntCnt) & "', "
                StrSQL1(IntCntK) = StrSQL1(IntCntK) & "'" & StrIPGrp3(IntCnt) & "', "
                StrSQL1(IntCntK) = StrSQL1(IntCntK) & "'" & StrIPGrp4(IntCnt) & "', "
                ' Only the item name is passed through P_GetForDbSetString. The other text fields
                ' are quoted as they are.
                StrSQL1(IntCntK) = StrSQL1(IntCntK) & "'" & MjComStringProc.P_GetForDbSetString(StrIPHinmei(IntCnt)) & "', "
                ' The price and the quantity are stored as text, already formatted.
                StrSQL1(IntCntK) = StrSQL1(IntCntK) & "'" & StrIPPrice(IntCnt) & "', "
                StrSQL1(IntCntK) = StrSQL1(IntCntK) & "'" & StrIPSuryo(IntCnt) & "', "
                StrSQL1(IntCntK) = StrSQL1(IntCntK) & "'" & StrIPTanni(IntCnt) & "', "
                StrSQL1(IntCntK) = StrSQL1(IntCntK) & "'" & StrIPBuhinMoney(IntCnt) & "', "
                StrSQL1(IntCntK) = StrSQL1(IntCntK) & "'" & StrIPGijutsuMoney(IntCnt) & "', "
                StrSQL1(IntCntK) = StrSQL1(IntCntK) & "'" & StrIPShohiyoMoney(IntCnt) & "', "
                StrSQL1(IntCntK) = StrSQL1(IntCntK) & "'', "
                ' The page number within this customer's invoice, starting at 1.
                StrSQL1(IntCntK) = StrSQL1(IntCntK) & IntPageRotate & ", "        'PAGE
                ' MaxPages is always written as 1.
                StrSQL1(IntCntK) = StrSQL1(IntCntK) & "1, "               'MAXPAGE
                ' The tax and discount amounts are 0 for the carried-balance line, and the tax
                ' class is an empty string.
                StrSQL1(IntCntK) = StrSQL1(IntCntK) & "" & DblIpKazei(IntCnt) & ", "
                StrSQL1(IntCntK) = StrSQL1(IntCntK) & "" & DblIpNebiki(IntCnt) & ", "
                StrSQL1(IntCntK) = StrSQL1(IntCntK) & "" & DblIpHiKazei(IntCnt) & ", "
                StrSQL1(IntCntK) = StrSQL1(IntCntK) & "" & DblIpKazeiTax(IntCnt) & ", "
                StrSQL1(IntCntK) = StrSQL1(IntCntK) & "'" & StrIpTaxKbn(IntCnt) & "', "
                StrSQL1(IntCntK) = StrSQL1(IntCntK) & "" & DblIpTaxRitsu(IntCnt) & ", "
                ' The line's billed amount is the balance. The payment memo column is never
                ' assigned and keeps the Double default of 0.
                StrSQL1(IntCntK) = StrSQL1(IntCntK) & "" & DblIpSeikyuMem(IntCnt) & ", "
                StrSQL1(IntCntK) = StrSQL1(IntCntK) & "" & DblIpNyukinMem(IntCnt) & ", "
                StrSQL1(IntCntK) = StrSQL1(IntCntK) & "'" & StrIPDateSaled(IntCnt) & "') "

            Next

            '最終データ挿入
            If IntLineRototed < IntLineMaxOfPage Then
                For IntCntI = IntLineRototed + 1 To IntLineMaxOfPage
                    IntCntK = IntCntK + 1
                    ReDim Preserve StrSQL1(IntCntK)
                    IntLineRototed = IntLineRototed + 1
                    ' Unlike inside the loop, the slot is reserved before writing, because the
                    ' last real row already occupies slot IntCntK.
                    StrSQL1(IntCntK) = P_SetMemberDataDefault(IntCntIpFrom.ToString, IntLineRototed, "0", IntPageRotate, 1)
                Next
            End If
            ' ------------------------
            '       トランザクション開始
            ' ------------------------
            ObjTrn = PubCnectTemp1.BeginTransaction(IsolationLevel.ReadCommitted)

            ' The error flag and the row counter start fresh for this transaction.
            IntRtError = 0 '１レコード挿入毎にエラー戻り値を退避
            IntRtPRow = 0

            ' Header rows are inserted first, each as its own command.
            For IntCnt = 1 To UBound(StrInsertSQL)

                ' Blank entries carry no values and are not sent. Sending them would produce an
                ' INSERT with an empty VALUES list.
                If Trim(StrInsertSQL(IntCnt) & Space(1)) = "" Then
                    Continue For
                End If

                ' Each command is bound to the open transaction before execution, so its rows stay
                ' uncommitted until Commit.
                ObjOleCommand1 = New OleDb.OleDbCommand(StrInsertKkSQL1 & StrInsertSQL(IntCnt), PubCnectTemp1)
                ObjOleCommand1.Transaction = ObjTrn
                ObjOleCommand1.ExecuteNonQuery()
                ObjOleCommand1.Dispose()
                ' Counts a header insert. Detail inserts add to the same counter below.
                IntRtPRow = IntRtPRow + 1

            Next

            ' Detail rows are inserted only while the error flag is still 0.
            If IntRtError = 0 Then

                ' Filler rows and real rows go in the order they were laid out in StrSQL1.
                For IntCnt = 1 To UBound(StrSQL1)

                    If Trim(StrSQL1(IntCnt) & Space(1)) = "" Then
                        Continue For
                    End If

                    ' Each detail tail is completed by the detail prefix. Filler rows from
                    ' P_SetMemberDataDefault rely on the same column order.
                    ObjOleCommand2 = New OleDb.OleDbCommand(StrInsertIpSQL1 & StrSQL1(IntCnt), PubCnectTemp1)
                    ObjOleCommand2.Transaction = ObjTrn
                    ObjOleCommand2.ExecuteNonQuery()
                    ObjOleCommand2.Dispose()
                    IntRtPRow = IntRtPRow + 1

                Next

            End If

            ' ------------------------
            '       トランザクション完了
            ' ------------------------
            If IntRtError > 0 Then
                ' Rollback runs only when the error flag was raised. Otherwise a run with at least
                ' one insert is committed.
                ObjTrn.Rollback()
            ElseIf IntRtPRow > 0 Then
                ' Example: two customers at 33 lines per page give 2 header and 66 detail inserts,
                ' so IntRtPRow is 68 and the commit runs.
                ObjTrn.Commit()

                ' Returns the number of customers, not the number of rows. In the example above
                ' this is 2.
                IntRtn = UBound(StrCustomerCd)

            End If
            ' Closes the temp database only if this call opened it above.
            If BlnOpenMode Then
                ' The close runs whether or not the commit ran.
                S_JetMdbCloseTempMdb1()
            End If
        End If

        ' Returns 0 unless the commit above ran.
        Return IntRtn

    End Function

End Module
