' Writes "no purchases this period" invoice rows into the temporary report tables for customers
' that have a billing or deposit amount but no row yet in TmpRptHANA4WPMain. It reads every
' non-deleted billing row joined to the customer master, keeping only customer codes without an
' existing temp entry. For each of these it collects a deposit sum, builds one header record and
' one carry-over detail line in parallel arrays, and records deposit matching keys in the two
' ByRef output arrays. After the read loop it turns the arrays into INSERT statements, pads each
' customer's detail page with blank lines up to the per-page maximum, and writes everything in one
' transaction on the temp connection.
Partial Module ComMjMakeTemp

    ''' <summary>
    ''' Returns the number of header rows committed to TmpRptHANA4WPMain, or 0 in every other case:
    ''' an unsupported type mode, no qualifying customers, a failed temp database open, a
    ''' rolled-back transaction or no inserts. The two output arrays use slot 0 as an empty
    ''' placeholder, and their entries start at index 1. InStrNyukinYYYYMMDD is passed only to the
    ''' deposit-sum lookup. InStrPrintMode is written only into the YobiMemo2 tag.
    ''' </summary>
    Public Function P_MakeTmpRptHHK_IkkatusSaledNone(ByVal InStrTargetYYYY As String, ByVal InStrTargetMM As String, ByVal InIntDateMode As Integer, ByVal InIntTypeMode As Integer, ByVal InStrNyukinYYYYMMDD As String, ByRef OutStrNyukinAddTableIndex() As String, ByRef OutStrNyukinDelTableIndex() As String, ByVal InStrPrintMode As String) As Integer
        '   OutStrNyukinAddTableIndex : 入金額マッチング：追加分
        '   OutStrNyukinDelTableIndex : 入金額マッチング：削除分
        Dim BlnSetMdbClose As Boolean
        Dim MfCmd As OleDb.OleDbCommand
        Dim MfRead As OleDb.OleDbDataReader
        Dim DtNow As DateTime                                           'システム日付・時刻
        Dim StrCode As String
        Dim StrSql As String                                            'SQL
        Dim StrSqlFrom As String
        Dim StrSqlWhere As String
        Dim StrSqlOrder As String
        Dim TblName02 As String
        Dim IntI As Integer                                             'カウンタ
        Dim IntJ As Integer                                             'カウンタ
        ' Despite their names, IntRecCountSubRtn counts header (main) rows and IntRecCountMainRtn
        ' counts detail (sub) rows, and each array family is indexed by the matching counter.
        Dim IntRecCountMeisai As Integer
        Dim IntRecCountSubRtn As Integer
        Dim IntRecCountMainRtn As Integer
        Dim RecAddCount As Integer
        Dim RecDelCount As Integer
        ' Set to 1 only by the Catch block, and then it decides between rollback and commit after
        ' the write loops.
        Dim StertTransErr As Integer
        Dim IntRecCount As Integer

        '明細最大行(請求書関連)
        Dim LLngMeisaiMaxGyo As Integer
        Dim DblHanneiHeightBase As Double

        ' The next five counters drive the paging loop: the running row count, the customer code
        ' of the current page group, the next free slot in StrInSqlSubs, the line number within
        ' the page, and the page number.
        Dim IntZyushin As Integer
        Dim IntTmpNoIndex As Integer
        Dim IntIndexListKei As Integer
        Dim IntNoZyushinGei As Integer
        Dim IntPageSub As Integer

        Dim DblTemp As Double
        Dim DblNyukinSum As Double
        Dim DblUriageTotal As Double

        Dim StrWk As String
        Dim StrListData() As String
        Dim StrSeikyuYYYYMM As String
        Dim StrTaxNote As String
        '消費税等表示
        Dim StrSyohizei As String = "内消費税等"

        '振込先
        Dim StrBankNames As String
        Dim StrBankGinkoShitens As String
        Dim StrBankSyubetsus As String
        Dim StrBankKouzaNos As String
        Dim StrBankMeiginins As String

        '自社情報
        Dim StrJishaName1 As String
        Dim StrJishaName2 As String
        Dim StrJishaJusyoYubin As String
        Dim StrJishaJushyoAdd1 As String
        Dim StrJishaJushyoAdd2 As String
        Dim StrJishaJushyoAdd3 As String
        Dim StrJishaTel As String
        Dim StrPrintType As String

        Dim StrKbnCustomer As String
        Dim StrCutomerPrefName As String
        Dim StrCutomerCityName As String
        Dim StrCutomerChoikiName As String
        Dim StrCutomerBanchi As String
        Dim StrCutomerBuillName As String
        Dim StrCutomerRoomNo As String

        Dim StrInSQL01 As String
        Dim StrInSQL02 As String
        Dim StrInSQLs() As String
        Dim StrInSqlSubs() As String
        Dim StrRetText As String

        Dim CmPubCnectTemp As OleDb.OleDbTransaction
        Dim CmCurrentTemp1 As OleDb.OleDbCommand
        Dim CmCurrentTemp2 As OleDb.OleDbCommand

        ' Filled by the deposit-sum lookup for one customer at a time, with entries from index 1;
        ' the first pair feeds the "add" output and the second pair feeds the "delete" output.
        Dim TgTtmNyukinCustomerCd() As String           '抽出結果  顧客コード
        Dim TgTtmNyukinTargetIndex() As Integer         '抽出結果  前受金の請求締め年月
        Dim TgTtmNyukinNyukinKin() As String            '抽出結果  入金消込額
        Dim TgTtmNyukinNyukinNum() As Integer           '抽出結果  前受取引番号

        '請求書メイン
        Dim StrPrtTitNo() As String
        Dim StrTopRight1() As String
        Dim StrTopRight2() As String
        Dim IntCustomerCd() As Integer
        Dim StrCutomerNames() As String
        Dim StrCustomerKanas() As String
        Dim StrCustomerGroupNames() As String
        Dim StrCustomerStaffNames() As String
        Dim StrCutomerCityCds() As String
        Dim StrCutomerPostNos() As String
        Dim StrCutomerAddress1s() As String
        Dim StrCutomerAddress2s() As String
        Dim StrCutomerAddress3s() As String
        Dim StrCutomerTelNoViews() As String
        Dim StrNotes() As String
        Dim StrStaffNames() As String
        Dim IntStaffCds() As Integer
        Dim StrHanbaiKbnNms() As String
        Dim StrBillingCds() As String
        Dim StrYobiMemo0s() As String
        Dim StrYobiMemo1s() As String
        Dim StrYobiMemo2s() As String
        Dim StrYobiMemo3s() As String
        Dim StrYobiMemo4s() As String
        Dim StrYobiMemo5s() As String
        Dim StrYobiMemo6s() As String
        Dim StrYobiMemo7s() As String
        Dim StrYobiMemo8s() As String
        Dim StrYobiMemo9s() As String
        Dim DblIkkatsuZenkais() As Double
        Dim DblIkkatsuNyukins() As Double
        Dim DblIkkatsuZans() As Double
        Dim DblIkkatsuUris() As Double
        Dim DblIkkatsuSeikyus() As Double
        Dim DblKazeiTaxs() As Double

        '請求書サブ
        Dim StrOrderNos() As String
        Dim IntGrpNo() As Integer
        Dim IntBlcNoSubs() As Integer
        Dim IntShohinIdKeys() As Integer
        Dim StrGrp1Meisai() As String
        Dim StrGrp2Meisai() As String
        Dim StrGrp3Meisai() As String
        Dim StrGrp4Meisai() As String
        Dim StrHinmei() As String
        Dim StrPrice() As String
        Dim StrSuuryou() As String
        Dim StrTani() As String
        Dim StrBuhinMoney() As String
        Dim StrGijutsuMoney() As String
        Dim StrShohiyoMoney() As String
        Dim DblIkkatsuKazeiMoney() As Double
        Dim DblIkkatsuNebiki() As Double
        Dim DblIkkatsuHiKazeiMoney() As Double
        Dim DblIkkatsuKazeiTax() As Double
        Dim StrIkkatsuTaxKbn() As String
        Dim DblIkkatsuTaxRitsu() As Double
        Dim DblIkkatsuSeikyuMem() As Double
        Dim DblIkkatsuNyukinMem() As Double
        Dim StrDateSaled() As String

        StrTaxNote = "※金額は税込金額です。"
        StrSeikyuYYYYMM = MjComStringProc.P_DateFormat2(MjComStringProc.P_GetDateFinishDay(InStrTargetYYYY & "/" & InStrTargetMM & "/01"), 201)
        ' Kept in one variable so that the SELECT list, the JOIN, the WHERE and the ORDER BY all
        ' name the same source table.
        TblName02 = "TblDtUrikakeDataHan"

        ' Type modes 201–204 take their page height from an ini switch, modes 221, 222 and 224 use
        ' fixed values, and any other mode leaves the function before anything is read.
        Select Case InIntTypeMode
            Case 201, 202, 203, 204
                ' An ini value of "0", which is also the default when the key is absent, gives 33
                ' detail lines per page; any other value gives 28.
                If ComMjAPI.P_IniRead(ComMjVariable.PubStrCurrentPath & "margine.ini", ObjCnAppKeyHaed & InIntTypeMode.ToString, ObjCnKeyRptType, "0") = "0" Then
                    LLngMeisaiMaxGyo = 33
                Else
                    LLngMeisaiMaxGyo = 28
                End If
                DblHanneiHeightBase = 410
            Case 221, 222, 224
                LLngMeisaiMaxGyo = 41
                DblHanneiHeightBase = 372
            ' Leaves with the default return value 0, and the ByRef output arrays keep whatever
            ' the caller passed in, because they are only reset further down.
            Case Else
                Exit Function
        End Select


        DtNow = System.DateTime.Now

        ' The company record comes back as one tab-separated string and is read by position up to
        ' field 16; a string with fewer fields would raise an index error here.
        StrWk = MjComTranslator.P_JishaJohoRead()
        StrListData = StrWk.Split(vbTab)
        StrBankNames = "(お振込先)"
        ' The bank lines pair fields by position: 9 and 10 joined by a space, 14 and 11 joined by
        ' a space, then 12 and 13 on their own.
        StrBankGinkoShitens = StrListData(9) & Space(1) & StrListData(10)
        StrBankSyubetsus = StrListData(14) & Space(1) & StrListData(11)
        StrBankKouzaNos = StrListData(12)
        StrBankMeiginins = StrListData(13)
        StrJishaName1 = StrListData(0)
        StrJishaName2 = StrListData(1)
        StrJishaJusyoYubin = "〒" & StrListData(2)

        StrWk = StrListData(3) & StrListData(4) & StrListData(5) & StrListData(6)
        If StrWk.Length <= 24 Then
            StrJishaJushyoAdd1 = StrWk
            StrJishaJushyoAdd2 = ""
            StrJishaJushyoAdd3 = ""
        Else
            StrWk = StrListData(3) & StrListData(4) & StrListData(5)
            If StrWk.Length <= 24 Then
                StrJishaJushyoAdd1 = StrWk
                ' Field 6 is placed behind 24 full-width spaces before being passed to
                ' P_GetStringRight with a width of 23.
                StrJishaJushyoAdd2 = MjComStringProc.P_GetStringRight(StrConv(Space(24), VbStrConv.Wide) & StrListData(6), 23)
                StrJishaJushyoAdd3 = ""
            Else
                StrJishaJushyoAdd1 = StrListData(3) & StrListData(4)
                StrJishaJushyoAdd2 = StrListData(5)
                StrJishaJushyoAdd3 = StrListData(6)
            End If
        End If

        StrJishaTel = StrListData(7) & Space(1) & StrListData(8)

        ' Carried unchanged into the UserNmTopInfo column of every header row.
        StrPrintType = StrListData(16)

        ' Each selected column is read back by name from the reader, so renaming a column here
        ' means changing the matching MfRead lookups too.
        StrSql = "SELECT "

        StrSql = StrSql & TblName02 & ".CustomerCd,"
        '対象年
        StrSql = StrSql & TblName02 & ".KonkaiTargetYYYY, "
        '対象月
        StrSql = StrSql & TblName02 & ".KonkaiTargetMM, "
        '前回請求額
        StrSql = StrSql & TblName02 & ".KonkaiMaeSeikyuKin,"
        '入金額
        StrSql = StrSql & TblName02 & ".KonkaiNukinKin,"
        '次回繰越額
        StrSql = StrSql & TblName02 & ".KonkaiKurikoshiKin,"
        'お買上げ額
        StrSql = StrSql & TblName02 & ".KonkaiOkaiageKin,"
        '消費税額
        StrSql = StrSql & TblName02 & ".KonkaiSeikyuTaxKin,"
        '請求金額
        StrSql = StrSql & TblName02 & ".KonkaiSeikyuKin,"
        '適用税率
        StrSql = StrSql & TblName02 & ".KonkaiTaxRitsu,"
        '消費税区分
        StrSql = StrSql & TblName02 & ".KonkaiTaxKbn,"
        '端数処理
        StrSql = StrSql & TblName02 & ".KonkaiTaxHasuShori,"
        '締め区分
        StrSql = StrSql & TblName02 & ".KonkaiBillDay, "

        '取引先区分
        StrSql = StrSql & "TblMfCustomer.KbnTraide, "
        '顧客区分
        StrSql = StrSql & "TblMfCustomer.KbnCustomer, "
        '顧客名
        StrSql = StrSql & "TblMfCustomer.CutomerName, "
        '顧客ふりがな
        StrSql = StrSql & "TblMfCustomer.CustomerKana, "
        '顧客グループ名
        StrSql = StrSql & "TblMfCustomer.CustomerGroupName, "
        '担当者名
        StrSql = StrSql & "TblMfCustomer.CustomerStaffName, "
        '市区町村コード
        StrSql = StrSql & "TblMfCustomer.CityCd, "
        '郵便番号
        StrSql = StrSql & "TblMfCustomer.PostNo, "
        '町域名
        StrSql = StrSql & "TblMfCustomer.ChoikiName, "
        '番地
        StrSql = StrSql & "TblMfCustomer.Banchi, "
        '建物名
        StrSql = StrSql & "TblMfCustomer.BuillName, "
        '部屋番号
        StrSql = StrSql & "TblMfCustomer.RoomNo, "
        '都道府県名
        StrSql = StrSql & "TblMfCustomer.PrefName, "
        '市区町村名
        StrSql = StrSql & "TblMfCustomer.CityName "

        ' With the LEFT JOIN, a billing row that has no customer master row still comes back, and
        ' its customer columns are DBNull; ToString turns these into empty strings, so names and
        ' addresses come out blank.
        StrSqlFrom = "FROM " & TblName02 & " LEFT JOIN TblMfCustomer ON " & TblName02 & ".CustomerCd = TblMfCustomer.CustomerCd "
        ' Only the delete flag is filtered. KonkaiTargetYYYY and KonkaiTargetMM are selected but
        ' not compared, so every non-deleted row is read and the narrowing happens inside the
        ' loop.
        StrSqlWhere = " WHERE(" & TblName02 & ".DeleteFlg='0') "
        ' Sorting by customer code keeps rows with the same code next to each other, which the
        ' paging loop relies on when it detects a change of OrderNo.
        StrSqlOrder = " ORDER BY " & TblName02 & ".CustomerCd;"
        StrSql = StrSql & StrSqlFrom & StrSqlWhere & StrSqlOrder

        ' Reads from the main data connection; all writes later go to the separate temp connection
        ' PubCnectTemp1.
        MfCmd = New OleDb.OleDbCommand(StrSql, ComMjOLE.PubCnDat)
        MfRead = MfCmd.ExecuteReader()

        ' All arrays start with a single slot 0 that is never filled; each accepted row grows them
        ' by one with ReDim Preserve, so UBound equals the number of rows collected.
        IntRecCountSubRtn = 0

        ReDim StrPrtTitNo(IntRecCountSubRtn)
        ReDim StrTopRight1(IntRecCountSubRtn)
        ReDim StrTopRight2(IntRecCountSubRtn)
        ReDim IntCustomerCd(IntRecCountSubRtn)
        ReDim StrCutomerNames(IntRecCountSubRtn)
        ReDim StrCustomerKanas(IntRecCountSubRtn)
        ReDim StrCustomerGroupNames(IntRecCountSubRtn)
        ReDim StrCustomerStaffNames(IntRecCountSubRtn)
        ReDim StrCutomerCityCds(IntRecCountSubRtn)
        ReDim StrCutomerPostNos(IntRecCountSubRtn)
        ReDim StrCutomerAddress1s(IntRecCountSubRtn)
        ReDim StrCutomerAddress2s(IntRecCountSubRtn)
        ReDim StrCutomerAddress3s(IntRecCountSubRtn)
        ReDim StrCutomerTelNoViews(IntRecCountSubRtn)
        ReDim StrNotes(IntRecCountSubRtn)
        ReDim StrStaffNames(IntRecCountSubRtn)
        ReDim IntStaffCds(IntRecCountSubRtn)
        ReDim StrHanbaiKbnNms(IntRecCountSubRtn)
        ReDim StrBillingCds(IntRecCountSubRtn)
        ReDim StrYobiMemo0s(IntRecCountSubRtn)
        ReDim StrYobiMemo1s(IntRecCountSubRtn)
        ReDim StrYobiMemo2s(IntRecCountSubRtn)
        ReDim StrYobiMemo3s(IntRecCountSubRtn)
        ReDim StrYobiMemo4s(IntRecCountSubRtn)
        ReDim StrYobiMemo5s(IntRecCountSubRtn)
        ReDim StrYobiMemo6s(IntRecCountSubRtn)
        ReDim StrYobiMemo7s(IntRecCountSubRtn)
        ReDim StrYobiMemo8s(IntRecCountSubRtn)
        ReDim StrYobiMemo9s(IntRecCountSubRtn)
        ReDim DblIkkatsuZenkais(IntRecCountSubRtn)
        ReDim DblIkkatsuNyukins(IntRecCountSubRtn)
        ReDim DblIkkatsuZans(IntRecCountSubRtn)
        ReDim DblIkkatsuUris(IntRecCountSubRtn)
        ReDim DblIkkatsuSeikyus(IntRecCountSubRtn)
        ReDim DblKazeiTaxs(IntRecCountSubRtn)

        IntRecCountMainRtn = 0

        ReDim StrOrderNos(IntRecCountMainRtn)
        ReDim IntGrpNo(IntRecCountMainRtn)
        ReDim IntBlcNoSubs(IntRecCountMainRtn)
        ReDim IntShohinIdKeys(IntRecCountMainRtn)
        ReDim StrGrp1Meisai(IntRecCountMainRtn)
        ReDim StrGrp2Meisai(IntRecCountMainRtn)
        ReDim StrGrp3Meisai(IntRecCountMainRtn)
        ReDim StrGrp4Meisai(IntRecCountMainRtn)
        ReDim StrHinmei(IntRecCountMainRtn)
        ReDim StrPrice(IntRecCountMainRtn)
        ReDim StrSuuryou(IntRecCountMainRtn)
        ReDim StrTani(IntRecCountMainRtn)
        ReDim StrBuhinMoney(IntRecCountMainRtn)
        ReDim StrGijutsuMoney(IntRecCountMainRtn)
        ReDim StrShohiyoMoney(IntRecCountMainRtn)
        ReDim DblIkkatsuKazeiMoney(IntRecCountMainRtn)
        ReDim DblIkkatsuNebiki(IntRecCountMainRtn)
        ReDim DblIkkatsuHiKazeiMoney(IntRecCountMainRtn)
        ReDim DblIkkatsuKazeiTax(IntRecCountMainRtn)
        ReDim StrIkkatsuTaxKbn(IntRecCountMainRtn)
        ReDim DblIkkatsuTaxRitsu(IntRecCountMainRtn)
        ReDim DblIkkatsuSeikyuMem(IntRecCountMainRtn)
        ReDim DblIkkatsuNyukinMem(IntRecCountMainRtn)
        ReDim StrDateSaled(IntRecCountMainRtn)

        IntTmpNoIndex = 0

        ' Both outputs are reset to one empty slot, so a caller sees UBound 0 when no matching
        ' entries were produced.
        RecAddCount = 0
        ReDim OutStrNyukinAddTableIndex(RecAddCount)
        RecDelCount = 0
        ReDim OutStrNyukinDelTableIndex(RecDelCount)

        While MfRead.Read = True

            If MfRead.HasRows = True Then
                ' Counts temp header rows whose OrderNo equals this customer code, and only a
                ' count of 0 continues. The temp table is written only after this loop, so two
                ' source rows with the same code would both pass this check.
                IntRecCountMeisai = ComMjOLE.P_GetRecCountTemp1("TmpRptHANA4WPMain", "WHERE(OrderNo=" & MfRead("CustomerCd").ToString & ") ")
                If IntRecCountMeisai = 0 Then
                    'OUT 前受金消込額
                    ReDim TgTtmNyukinCustomerCd(0)
                    ReDim TgTtmNyukinTargetIndex(0)
                    ReDim TgTtmNyukinNyukinKin(0)
                    ReDim TgTtmNyukinNyukinNum(0)
                    ' Returns this customer's deposit total and fills the four arrays from index
                    ' 1; their UBounds below decide how many output lines are added.
                    DblNyukinSum = MjComTranslator.P_GetTransDtUrikakeNyukinSumOutIndex(MfRead("CustomerCd").ToString, InStrTargetYYYY, InStrTargetMM,
                                InStrNyukinYYYYMMDD, TgTtmNyukinCustomerCd, TgTtmNyukinTargetIndex, TgTtmNyukinNyukinKin,
                                TgTtmNyukinNyukinNum)
                    ' A null or non-numeric billing amount counts as 0.
                    If IsNumeric(MfRead("KonkaiSeikyuKin").ToString) Then
                        DblUriageTotal = CDbl(MfRead("KonkaiSeikyuKin").ToString)
                    Else
                        DblUriageTotal = 0
                    End If
                    ' A customer is skipped only when both amounts are zero. Example: billing 0
                    ' with deposits of 5,000 still produces a row, whose balance is −5,000.
                    ' Skipped customers add no output entries, because the output loops come after
                    ' this jump.
                    If DblUriageTotal = 0 And DblNyukinSum = 0 Then
                        'データ無し
                        GoTo PalaTorihikis
                    End If

                    ' Each "add" entry is the source customer code, the code from the lookup and
                    ' the target index, joined by tabs.
                    If UBound(TgTtmNyukinCustomerCd) > 0 Then
                        For IntI = 1 To UBound(TgTtmNyukinCustomerCd)
                            RecAddCount = RecAddCount + 1
                            ReDim Preserve OutStrNyukinAddTableIndex(RecAddCount)
                            OutStrNyukinAddTableIndex(RecAddCount) = MfRead("CustomerCd").ToString & vbTab & TgTtmNyukinCustomerCd(IntI) & vbTab & TgTtmNyukinTargetIndex(IntI)
                        Next
                    End If
                    ' Each "delete" entry is the source customer code, the deposit amount text and
                    ' the transaction number, joined by tabs.
                    If UBound(TgTtmNyukinNyukinKin) > 0 Then
                        For IntI = 1 To UBound(TgTtmNyukinNyukinKin)
                            RecDelCount = RecDelCount + 1
                            ReDim Preserve OutStrNyukinDelTableIndex(RecDelCount)
                            OutStrNyukinDelTableIndex(RecDelCount) = MfRead("CustomerCd").ToString & vbTab & TgTtmNyukinNyukinKin(IntI) & vbTab & TgTtmNyukinNyukinNum(IntI)
                        Next
                    End If
                    ' Every header array must be resized here, even those only set to blanks,
                    ' because the INSERT loop reads all of them at the same index.
                    IntRecCountSubRtn = IntRecCountSubRtn + 1

                    ReDim Preserve StrPrtTitNo(IntRecCountSubRtn)
                    ReDim Preserve StrTopRight1(IntRecCountSubRtn)
                    ReDim Preserve StrTopRight2(IntRecCountSubRtn)
                    ReDim Preserve IntCustomerCd(IntRecCountSubRtn)
                    ReDim Preserve StrCutomerNames(IntRecCountSubRtn)
                    ReDim Preserve StrCustomerKanas(IntRecCountSubRtn)
                    ReDim Preserve StrCustomerGroupNames(IntRecCountSubRtn)
                    ReDim Preserve StrCustomerStaffNames(IntRecCountSubRtn)
                    ReDim Preserve StrCutomerCityCds(IntRecCountSubRtn)
                    ReDim Preserve StrCutomerPostNos(IntRecCountSubRtn)
                    ReDim Preserve StrCutomerAddress1s(IntRecCountSubRtn)
                    ReDim Preserve StrCutomerAddress2s(IntRecCountSubRtn)
                    ReDim Preserve StrCutomerAddress3s(IntRecCountSubRtn)
                    ReDim Preserve StrCutomerTelNoViews(IntRecCountSubRtn)
                    ReDim Preserve StrNotes(IntRecCountSubRtn)
                    ReDim Preserve StrStaffNames(IntRecCountSubRtn)
                    ReDim Preserve IntStaffCds(IntRecCountSubRtn)
                    ReDim Preserve StrHanbaiKbnNms(IntRecCountSubRtn)
                    ReDim Preserve StrBillingCds(IntRecCountSubRtn)
                    ReDim Preserve StrYobiMemo0s(IntRecCountSubRtn)
                    ReDim Preserve StrYobiMemo1s(IntRecCountSubRtn)
                    ReDim Preserve StrYobiMemo2s(IntRecCountSubRtn)
                    ReDim Preserve StrYobiMemo3s(IntRecCountSubRtn)
                    ReDim Preserve StrYobiMemo4s(IntRecCountSubRtn)
                    ReDim Preserve StrYobiMemo5s(IntRecCountSubRtn)
                    ReDim Preserve StrYobiMemo6s(IntRecCountSubRtn)
                    ReDim Preserve StrYobiMemo7s(IntRecCountSubRtn)
                    ReDim Preserve StrYobiMemo8s(IntRecCountSubRtn)
                    ReDim Preserve StrYobiMemo9s(IntRecCountSubRtn)
                    ReDim Preserve DblIkkatsuZenkais(IntRecCountSubRtn)
                    ReDim Preserve DblIkkatsuNyukins(IntRecCountSubRtn)
                    ReDim Preserve DblIkkatsuZans(IntRecCountSubRtn)
                    ReDim Preserve DblIkkatsuUris(IntRecCountSubRtn)
                    ReDim Preserve DblIkkatsuSeikyus(IntRecCountSubRtn)
                    ReDim Preserve DblKazeiTaxs(IntRecCountSubRtn)

                    ' The printed amounts follow from two inputs. Example: a billing amount of
                    ' 50,000 and deposits of 20,000 give a previous amount of 50,000, a balance of
                    ' 30,000, sales of 0 and a billed total of 30,000, with tax 0.
                    DblIkkatsuZenkais(IntRecCountSubRtn) = DblUriageTotal
                    DblIkkatsuNyukins(IntRecCountSubRtn) = DblNyukinSum
                    DblIkkatsuZans(IntRecCountSubRtn) = DblIkkatsuZenkais(IntRecCountSubRtn) - DblIkkatsuNyukins(IntRecCountSubRtn)
                    DblIkkatsuUris(IntRecCountSubRtn) = 0
                    DblIkkatsuSeikyus(IntRecCountSubRtn) = DblIkkatsuZans(IntRecCountSubRtn) + DblIkkatsuUris(IntRecCountSubRtn)
                    DblKazeiTaxs(IntRecCountSubRtn) = 0

                    ' The customer code becomes OrderNo, the key that ties the header row to its
                    ' detail rows and the key the existence check above looks up.
                    StrPrtTitNo(IntRecCountSubRtn) = MfRead("CustomerCd").ToString
                    StrBillingCds(IntRecCountSubRtn) = MfRead("CustomerCd").ToString

                    ' Trimming after appending a space turns a null code into an empty string
                    ' before CInt converts it.
                    IntCustomerCd(IntRecCountSubRtn) = CInt(Trim(MfRead("CustomerCd").ToString & Space(1)))

                    ' Cleared before the call, so YobiMemo0 stays empty unless P_TopRightMake
                    ' leaves a value in StrCode.
                    StrCode = ""

                    ' Builds both top-right header texts: the first is the return value and the
                    ' second is written into StrTopRight2 at the same index.
                    StrTopRight1(IntRecCountSubRtn) = P_TopRightMake(InIntDateMode, StrBillingCds(IntRecCountSubRtn),
                                    InStrTargetYYYY, InStrTargetMM, "", InIntTypeMode, "", StrCode, StrTopRight2(IntRecCountSubRtn))
                    StrYobiMemo0s(IntRecCountSubRtn) = StrCode

                    '顧客名
                    StrCutomerNames(IntRecCountSubRtn) = Trim(MfRead("CutomerName").ToString & Space(1))

                    '顧客グループ名
                    StrCustomerGroupNames(IntRecCountSubRtn) = Trim(MfRead("CustomerGroupName").ToString & Space(1))

                    '担当者名
                    StrCustomerStaffNames(IntRecCountSubRtn) = Trim(MfRead("CustomerStaffName").ToString & Space(1))

                    ' Decides between the two honorifics when the customer name itself carries one
                    ' (see below).
                    StrKbnCustomer = Trim(MfRead("KbnCustomer").ToString & Space(1))

                    StrCustomerKanas(IntRecCountSubRtn) = Trim(MfRead("CustomerKana").ToString & Space(1))
                    StrCutomerCityCds(IntRecCountSubRtn) = Trim(MfRead("CityCd").ToString & Space(1))
                    '郵便番号
                    StrCutomerPostNos(IntRecCountSubRtn) = Trim(MfRead("PostNo").ToString & Space(1))
                    '都道府県
                    StrCutomerPrefName = Trim(MfRead("PrefName").ToString & Space(1))
                    '市区町村
                    StrCutomerCityName = Trim(MfRead("CityName").ToString & Space(1))

                    ' When the city lookup for the customer's city code yields at least two
                    ' tab-separated fields, they replace the prefecture and city names taken from
                    ' the customer master.
                    StrWk = MjComTranslator.P_GetTransCity(MfRead("CityCd").ToString, 1)
                    If Trim(StrWk & Space(1)) <> "" Then
                        StrListData = StrWk.Split(vbTab)
                        If UBound(StrListData) >= 1 Then
                            StrCutomerPrefName = StrListData(0)
                            StrCutomerCityName = StrListData(1)
                        End If
                    End If

                    '町域
                    StrCutomerChoikiName = Trim(MfRead("ChoikiName").ToString & Space(1))
                    StrCutomerBanchi = Trim(MfRead("Banchi").ToString & Space(1))
                    StrCutomerBuillName = Trim(MfRead("BuillName").ToString & Space(1))
                    StrCutomerRoomNo = Trim(MfRead("RoomNo").ToString & Space(1))

                    '部課
                    If Trim(StrCustomerGroupNames(IntRecCountSubRtn) & Space(1)) = "" Then
                        '氏名
                        If Trim(StrCustomerStaffNames(IntRecCountSubRtn) & Space(1)) = "" Then
                            ' Reached only when there is no department and no contact person, so
                            ' the honorific goes on the customer name: customer class "1" gets 様
                            ' and every other class, including blank, gets 御中.
                            If StrKbnCustomer <> "1" Then
                                StrCutomerNames(IntRecCountSubRtn) = Trim(StrCutomerNames(IntRecCountSubRtn) & Space(1)) & " 御中"
                            Else
                                StrCutomerNames(IntRecCountSubRtn) = Trim(StrCutomerNames(IntRecCountSubRtn) & Space(1)) & " 様"
                            End If
                        Else
                            ' A contact person is present, so the name stays bare and the
                            ' honorific goes on the staff line instead.
                            StrCutomerNames(IntRecCountSubRtn) = Trim(StrCutomerNames(IntRecCountSubRtn) & Space(1))
                        End If
                    Else
                        StrCutomerNames(IntRecCountSubRtn) = Trim(StrCutomerNames(IntRecCountSubRtn) & Space(1))

                    End If

                    '部課
                    If Trim(StrCustomerGroupNames(IntRecCountSubRtn) & Space(1)) <> "" Then
                        '氏名
                        If Trim(StrCustomerStaffNames(IntRecCountSubRtn) & Space(1)) = "" Then
                            ' A department with no contact person takes 御中 itself.
                            StrCustomerGroupNames(IntRecCountSubRtn) = Trim(StrCustomerGroupNames(IntRecCountSubRtn) & Space(1)) & " 御中"
                        Else
                            StrCustomerGroupNames(IntRecCountSubRtn) = Trim(StrCustomerGroupNames(IntRecCountSubRtn) & Space(1))
                        End If
                    Else
                        ' Taken together, these branches attach exactly one honorific: to the
                        ' contact person if there is one, otherwise to the department, otherwise
                        ' to the customer name.
                        StrCustomerGroupNames(IntRecCountSubRtn) = ""
                    End If

                    If Trim(StrCustomerStaffNames(IntRecCountSubRtn) & Space(1)) <> "" Then
                        StrCustomerStaffNames(IntRecCountSubRtn) = Trim(StrCustomerStaffNames(IntRecCountSubRtn) & Space(1)) & " 様"
                    End If


                    ' The stored postal code is formatted and prefixed with the postal mark.
                    StrCutomerPostNos(IntRecCountSubRtn) = "〒" & MjComStringProc.P_GetPostNoFormat(StrCutomerPostNos(IntRecCountSubRtn))

                    StrWk = Trim(StrCutomerPrefName & Space(1)) &
                            Trim(StrCutomerCityName & Space(1)) &
                            Trim(StrCutomerChoikiName & Space(1)) &
                            Trim(StrCutomerBanchi & Space(1))

                    If StrWk.Length <= 24 Then
                        StrCutomerAddress1s(IntRecCountSubRtn) = StrWk
                        StrCutomerAddress2s(IntRecCountSubRtn) = Trim(StrCutomerBuillName & Space(1)) &
                                                                Trim(StrCutomerRoomNo & Space(1))
                        StrCutomerAddress3s(IntRecCountSubRtn) = ""
                    Else
                        StrWk = Trim(StrCutomerPrefName & Space(1)) &
                                         Trim(StrCutomerCityName & Space(1)) &
                                         Trim(StrCutomerChoikiName & Space(1))

                        If StrWk.Length <= 24 Then
                            StrCutomerAddress1s(IntRecCountSubRtn) = StrWk
                            StrCutomerAddress2s(IntRecCountSubRtn) =
                                                        MjComStringProc.P_GetStringRight(StrConv(Space(24), VbStrConv.Wide) &
                                                        Trim(StrCutomerBanchi & Space(1)), 23)

                            StrCutomerAddress3s(IntRecCountSubRtn) =
                                                        Trim(StrCutomerBuillName & Space(1)) &
                                                        Trim(StrCutomerRoomNo & Space(1))
                        Else
                            StrCutomerAddress1s(IntRecCountSubRtn) =
                                                Trim(StrCutomerPrefName & Space(1)) &
                                                Trim(StrCutomerCityName & Space(1))
                            StrCutomerAddress2s(IntRecCountSubRtn) =
                                                Trim(StrCutomerChoikiName & Space(1)) &
                                                Trim(StrCutomerBanchi & Space(1))

                            StrCutomerAddress3s(IntRecCountSubRtn) =
                                        Trim(StrCutomerBuillName & Space(1)) &
                                        Trim(StrCutomerRoomNo & Space(1))
                        End If
                    End If

                    ' Remarks, staff and sales-class fields are blank for these rows; the phone
                    ' number and YobiMemo1–9 are never assigned, so they enter the SQL as empty
                    ' strings.
                    StrNotes(IntRecCountSubRtn) = ""
                    StrStaffNames(IntRecCountSubRtn) = ""
                    IntStaffCds(IntRecCountSubRtn) = 0
                    StrHanbaiKbnNms(IntRecCountSubRtn) = ""

                    ' One detail row per header row, so header and detail indexes stay equal.
                    IntRecCountMainRtn = IntRecCountMainRtn + 1

                    ReDim Preserve StrOrderNos(IntRecCountMainRtn)
                    ReDim Preserve IntGrpNo(IntRecCountMainRtn)
                    ReDim Preserve IntBlcNoSubs(IntRecCountMainRtn)
                    ReDim Preserve IntShohinIdKeys(IntRecCountMainRtn)
                    ReDim Preserve StrGrp1Meisai(IntRecCountMainRtn)
                    ReDim Preserve StrGrp2Meisai(IntRecCountMainRtn)
                    ReDim Preserve StrGrp3Meisai(IntRecCountMainRtn)
                    ReDim Preserve StrGrp4Meisai(IntRecCountMainRtn)
                    ReDim Preserve StrHinmei(IntRecCountMainRtn)
                    ReDim Preserve StrPrice(IntRecCountMainRtn)
                    ReDim Preserve StrSuuryou(IntRecCountMainRtn)
                    ReDim Preserve StrTani(IntRecCountMainRtn)
                    ReDim Preserve StrBuhinMoney(IntRecCountMainRtn)
                    ReDim Preserve StrGijutsuMoney(IntRecCountMainRtn)
                    ReDim Preserve StrShohiyoMoney(IntRecCountMainRtn)
                    ReDim Preserve DblIkkatsuKazeiMoney(IntRecCountMainRtn)
                    ReDim Preserve DblIkkatsuNebiki(IntRecCountMainRtn)
                    ReDim Preserve DblIkkatsuHiKazeiMoney(IntRecCountMainRtn)
                    ReDim Preserve DblIkkatsuKazeiTax(IntRecCountMainRtn)
                    ReDim Preserve StrIkkatsuTaxKbn(IntRecCountMainRtn)
                    ReDim Preserve DblIkkatsuTaxRitsu(IntRecCountMainRtn)
                    ReDim Preserve DblIkkatsuSeikyuMem(IntRecCountMainRtn)
                    ReDim Preserve DblIkkatsuNyukinMem(IntRecCountMainRtn)
                    ReDim Preserve StrDateSaled(IntRecCountMainRtn)

                    StrOrderNos(IntRecCountMainRtn) = MfRead("CustomerCd").ToString
                    IntShohinIdKeys(IntRecCountMainRtn) = 0
                    StrDateSaled(IntRecCountMainRtn) = ""
                    ' The group number is the running detail index, so each customer's single line
                    ' has its own group.
                    IntGrpNo(IntRecCountMainRtn) = IntRecCountMainRtn
                    IntBlcNoSubs(IntRecCountMainRtn) = 1
                    DblIkkatsuKazeiMoney(IntRecCountMainRtn) = 0
                    DblIkkatsuHiKazeiMoney(IntRecCountMainRtn) = 0
                    DblIkkatsuNebiki(IntRecCountMainRtn) = 0
                    DblIkkatsuKazeiTax(IntRecCountMainRtn) = 0
                    ' The amount carried on the detail line is the balance. Fields not assigned
                    ' here, such as NyukinMem, Grp1–4 and the money columns, keep their defaults:
                    ' 0 for Double and Nothing for strings, which concatenate as empty text.
                    DblIkkatsuSeikyuMem(IntRecCountMainRtn) = DblIkkatsuZans(IntRecCountSubRtn)
                    DblTemp = 0
                    DblIkkatsuTaxRitsu(IntRecCountMainRtn) = 0
                    StrIkkatsuTaxKbn(IntRecCountMainRtn) = ""

                    '繰越額
                    StrHinmei(IntRecCountMainRtn) = "繰越額" & "　" & "※" & "　" & "今回のお買い上げはございません。" & "　" & "※"
                    ' The line reads as a carry-over with the note that there were no purchases
                    ' this time; the price column shows the balance formatted with "#,###", and
                    ' the quantity is "1 式".
                    StrPrice(IntRecCountMainRtn) = MjComStringProc.P_NumFormatVB(DblIkkatsuSeikyuMem(IntRecCountMainRtn), "#,###")
                    StrSuuryou(IntRecCountMainRtn) = "1" & " " & "式"
                End If
' Jump target for skipped customers; it sits inside the HasRows block so that execution simply
' continues with the next row.
PalaTorihikis:
            End If
        End While
        ' The reader is closed before any temp write begins.
        MfRead.Close()
        MfCmd.Dispose()

        ' When no customer qualified, nothing is written and the function returns 0.
        If IntRecCountSubRtn <> 0 Then

            'まだ未処理の場合
            If ComMjOLE.PubBlnOpenModeTemp1 = False Then
                ' Records that this call opened the temp database, so that only this call closes
                ' it again at the end.
                BlnSetMdbClose = True
                ' On open failure the user is shown the temp file path, the ComFrmGetStringWIdth
                ' form is closed, and the function returns 0 without writing.
                If ComMjOLE.P_JetMdbOpenTempMdb1() = False Then
                    StrRetText = "データベースオープンエラー TEMP1" & vbCrLf & ComMjVariable.PubStrTmpFullName1

                    ComMjMsgBox.S_MsgBox(StrRetText, "S", 1)
                    My.Forms.ComFrmGetStringWIdth.Close()

                    GoTo PalaBye2
                End If
            End If

            '請求書関連

            StrInSQL01 = "INSERT INTO TmpRptHANA4WPMain"
            ' The column order of this list must match, one for one, the order in which each
            ' values string is built in the loop below.
            StrInSQL01 = StrInSQL01 & " ("
            StrInSQL01 = StrInSQL01 & "OrderNo, "
            StrInSQL01 = StrInSQL01 & "TopRight1, "
            StrInSQL01 = StrInSQL01 & "TopRight2, "
            StrInSQL01 = StrInSQL01 & "CarNameCarKindNm, "
            StrInSQL01 = StrInSQL01 & "GradeType, "
            StrInSQL01 = StrInSQL01 & "Katashiki, "
            StrInSQL01 = StrInSQL01 & "TorokuNo, "
            StrInSQL01 = StrInSQL01 & "ShadaiBango, "
            StrInSQL01 = StrInSQL01 & "SokoKyori, "
            StrInSQL01 = StrInSQL01 & "KatashikiRuibetsuNo, "
            StrInSQL01 = StrInSQL01 & "ShonenTorokuGEEMM, "
            StrInSQL01 = StrInSQL01 & "DateShaken, "
            StrInSQL01 = StrInSQL01 & "GendokiKatashiki, "
            StrInSQL01 = StrInSQL01 & "DateToroku, "
            StrInSQL01 = StrInSQL01 & "CustomerCd, "
            StrInSQL01 = StrInSQL01 & "CutomerName, "
            StrInSQL01 = StrInSQL01 & "CustomerKana, "
            StrInSQL01 = StrInSQL01 & "CustomerGroupName, "
            StrInSQL01 = StrInSQL01 & "CustomerStaffName, "
            StrInSQL01 = StrInSQL01 & "CutomerCityCd, "
            StrInSQL01 = StrInSQL01 & "CutomerPostNo, "
            StrInSQL01 = StrInSQL01 & "CutomerAddress1, "
            StrInSQL01 = StrInSQL01 & "CutomerAddress2, "
            StrInSQL01 = StrInSQL01 & "CutomerAddress3, "
            StrInSQL01 = StrInSQL01 & "CutomerTelNoView, "
            StrInSQL01 = StrInSQL01 & "CodeView, "
            StrInSQL01 = StrInSQL01 & "CustomerCarId, "
            StrInSQL01 = StrInSQL01 & "Notes, "
            StrInSQL01 = StrInSQL01 & "StaffName, "
            StrInSQL01 = StrInSQL01 & "StaffCd, "
            StrInSQL01 = StrInSQL01 & "BuhinMoneyTotal, "
            StrInSQL01 = StrInSQL01 & "GijutsuMoneyTotal, "
            StrInSQL01 = StrInSQL01 & "ShohiyoMoneyTotal, "
            StrInSQL01 = StrInSQL01 & "TaxInfo, "
            StrInSQL01 = StrInSQL01 & "KazeiTotal, "
            StrInSQL01 = StrInSQL01 & "HikazeiTotal, "
            StrInSQL01 = StrInSQL01 & "ShohizeiMoney, "
            StrInSQL01 = StrInSQL01 & "TotalMoney, "
            StrInSQL01 = StrInSQL01 & "Furikomi1, "
            StrInSQL01 = StrInSQL01 & "Furikomi2, "
            StrInSQL01 = StrInSQL01 & "Furikomi3, "
            StrInSQL01 = StrInSQL01 & "Furikomi4, "
            StrInSQL01 = StrInSQL01 & "Furikomi5, "
            StrInSQL01 = StrInSQL01 & "JishaNm1, "
            StrInSQL01 = StrInSQL01 & "JishaNm2, "
            StrInSQL01 = StrInSQL01 & "JishaPostNo, "
            StrInSQL01 = StrInSQL01 & "JishaAdress1, "
            StrInSQL01 = StrInSQL01 & "JishaAdress2, "
            StrInSQL01 = StrInSQL01 & "JishaAdress3, "
            StrInSQL01 = StrInSQL01 & "JishaTelFax, "
            StrInSQL01 = StrInSQL01 & "UserNmTopInfo, "
            StrInSQL01 = StrInSQL01 & "HanbaiKbnNm, "
            StrInSQL01 = StrInSQL01 & "BillingCd, "
            StrInSQL01 = StrInSQL01 & "YobiMemo0, "
            StrInSQL01 = StrInSQL01 & "YobiMemo1, "
            StrInSQL01 = StrInSQL01 & "YobiMemo2, "
            StrInSQL01 = StrInSQL01 & "YobiMemo3, "
            StrInSQL01 = StrInSQL01 & "YobiMemo4, "
            StrInSQL01 = StrInSQL01 & "YobiMemo5, "
            StrInSQL01 = StrInSQL01 & "YobiMemo6, "
            StrInSQL01 = StrInSQL01 & "YobiMemo7, "
            StrInSQL01 = StrInSQL01 & "YobiMemo8, "
            StrInSQL01 = StrInSQL01 & "YobiMemo9, "
            StrInSQL01 = StrInSQL01 & "IkkatsuZenkai, "
            StrInSQL01 = StrInSQL01 & "IkkatsuNyukin, "
            StrInSQL01 = StrInSQL01 & "IkkatsuZan, "
            StrInSQL01 = StrInSQL01 & "IkkatsuUri, "
            StrInSQL01 = StrInSQL01 & "IkkatsuSeikyu, "
            StrInSQL01 = StrInSQL01 & "TaxRitsu, "
            StrInSQL01 = StrInSQL01 & "TaxKbn, "
            StrInSQL01 = StrInSQL01 & "TaxHasuShori) "
            StrInSQL01 = StrInSQL01 & "values ("

            ' The detail INSERT prefix; its 27 columns must match the order used in the paging
            ' loop and in P_SetMemberDataDefault's filler rows.
            StrInSQL02 = "INSERT INTO TmpRptHANA4WPSub"
            StrInSQL02 = StrInSQL02 & " ("
            StrInSQL02 = StrInSQL02 & "OrderNo, "
            StrInSQL02 = StrInSQL02 & "BlcNo, "
            StrInSQL02 = StrInSQL02 & "BlcNoSub, "
            StrInSQL02 = StrInSQL02 & "MfShohinIdKey, "
            StrInSQL02 = StrInSQL02 & "Grp1, "
            StrInSQL02 = StrInSQL02 & "Grp2, "
            StrInSQL02 = StrInSQL02 & "Grp3, "
            StrInSQL02 = StrInSQL02 & "Grp4, "
            StrInSQL02 = StrInSQL02 & "HINMEI, "
            StrInSQL02 = StrInSQL02 & "PRICE, "
            StrInSQL02 = StrInSQL02 & "Suryo, "
            StrInSQL02 = StrInSQL02 & "Unit, "
            StrInSQL02 = StrInSQL02 & "BuhinMoney, "
            StrInSQL02 = StrInSQL02 & "GijutsuMoney, "
            StrInSQL02 = StrInSQL02 & "ShohiyoMoney, "
            StrInSQL02 = StrInSQL02 & "Tax, "
            StrInSQL02 = StrInSQL02 & "Pages, "
            StrInSQL02 = StrInSQL02 & "MaxPages, "
            StrInSQL02 = StrInSQL02 & "IkkatsuKazeiMoney, "
            StrInSQL02 = StrInSQL02 & "IkkatsuNebiki, "
            StrInSQL02 = StrInSQL02 & "IkkatsuHiKazeiMoney, "
            StrInSQL02 = StrInSQL02 & "IkkatsuKazeiTax, "
            StrInSQL02 = StrInSQL02 & "IkkatsuTaxKbn, "
            StrInSQL02 = StrInSQL02 & "IkkatsuTaxRitsu, "
            StrInSQL02 = StrInSQL02 & "IkkatsuSeikyuMem, "
            StrInSQL02 = StrInSQL02 & "IkkatsuNyukinMem, "
            StrInSQL02 = StrInSQL02 & "DateSaled) "
            StrInSQL02 = StrInSQL02 & "values ("

            ' The values array keeps the same convention as the data arrays: slot 0 is unused and
            ' index i holds customer i.
            ReDim StrInSQLs(0)

            'Main
            For IntI = 1 To UBound(StrPrtTitNo)

                ' Each entry is the values part of one header INSERT; the text columns pass
                ' through P_GetForDbSetString and are wrapped in quotes.
                ReDim Preserve StrInSQLs(IntI)
                'OrderNo
                StrInSQLs(IntI) = StrPrtTitNo(IntI) & ", "

                'TopRight1
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'" & MjComStringProc.P_GetForDbSetString(StrTopRight1(IntI)) & "', "

                'TopRight2
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'" & MjComStringProc.P_GetForDbSetString(StrTopRight2(IntI)) & "', "

                '車両情報（未使用）
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'', "
                ' Eleven empty strings fill CarNameCarKindNm through DateToroku, which this
                ' invoice type leaves blank.
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'', "
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'', "
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'', "
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'', "
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'', "
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'', "
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'', "
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'', "
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'', "
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'', "

                '顧客コード
                StrInSQLs(IntI) = StrInSQLs(IntI) & IntCustomerCd(IntI) & ", "

                '顧客名
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'" & MjComStringProc.P_GetForDbSetString(StrCutomerNames(IntI)) & "', "

                '顧客ふりがな
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'" & MjComStringProc.P_GetForDbSetString(StrCustomerKanas(IntI)) & "', "

                '顧客グループ名
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'" & MjComStringProc.P_GetForDbSetString(StrCustomerGroupNames(IntI)) & "', "

                '担当者名
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'" & MjComStringProc.P_GetForDbSetString(StrCustomerStaffNames(IntI)) & "', "

                '市区町村コード
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'" & MjComStringProc.P_GetForDbSetString(StrCutomerCityCds(IntI)) & "', "

                '郵便番号
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'" & MjComStringProc.P_GetForDbSetString(StrCutomerPostNos(IntI)) & "', "

                '住所(1)-(3)
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'" & MjComStringProc.P_GetForDbSetString(StrCutomerAddress1s(IntI)) & "', "
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'" & MjComStringProc.P_GetForDbSetString(StrCutomerAddress2s(IntI)) & "', "
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'" & MjComStringProc.P_GetForDbSetString(StrCutomerAddress3s(IntI)) & "', "

                '電話番号
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'" & MjComStringProc.P_GetForDbSetString(StrCutomerTelNoViews(IntI)) & "', "

                'CodeView
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'', "

                '車両ID
                StrInSQLs(IntI) = StrInSQLs(IntI) & "0, "

                '備考
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'" & MjComStringProc.P_GetForDbSetString(StrNotes(IntI)) & "', "

                '担当者名
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'" & MjComStringProc.P_GetForDbSetString(StrStaffNames(IntI)) & "', "

                '担当コード
                StrInSQLs(IntI) = StrInSQLs(IntI) & "" & IntStaffCds(IntI) & ", "

                ' Blanks for the three money totals and TaxInfo, followed by '0' for KazeiTotal,
                ' HikazeiTotal, ShohizeiMoney and TotalMoney.
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'', "
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'', "
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'', "
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'', "
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'0', "
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'0', "
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'0', "
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'0', "

                '振込先
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'" & MjComStringProc.P_GetForDbSetString(StrBankNames) & "', "
                ' The bank and company values are identical on every header row.
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'" & MjComStringProc.P_GetForDbSetString(StrBankGinkoShitens) & "', "
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'" & MjComStringProc.P_GetForDbSetString(StrBankSyubetsus) & "', "
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'" & MjComStringProc.P_GetForDbSetString(StrBankKouzaNos) & "', "
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'" & MjComStringProc.P_GetForDbSetString(StrBankMeiginins) & "', "

                '自社情報
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'" & MjComStringProc.P_GetForDbSetString(StrJishaName1) & "', "
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'" & MjComStringProc.P_GetForDbSetString(StrJishaName2) & "', "
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'" & MjComStringProc.P_GetForDbSetString(StrJishaJusyoYubin) & "', "
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'" & MjComStringProc.P_GetForDbSetString(StrJishaJushyoAdd1) & "', "
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'" & MjComStringProc.P_GetForDbSetString(StrJishaJushyoAdd2) & "', "
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'" & MjComStringProc.P_GetForDbSetString(StrJishaJushyoAdd3) & "', "
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'" & MjComStringProc.P_GetForDbSetString(StrJishaTel) & "', "
                ' The print-type field from the company record goes into UserNmTopInfo.
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'" & MjComStringProc.P_GetForDbSetString(StrPrintType) & "', "

                '販売区分名
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'" & MjComStringProc.P_GetForDbSetString(StrHanbaiKbnNms(IntI)) & "', "

                '請求先コード
                If IsNumeric(StrBillingCds(IntI)) Then
                    ' A non-numeric billing code is written as 0 so that the numeric column always
                    ' gets a number.
                    StrInSQLs(IntI) = StrInSQLs(IntI) & "" & StrBillingCds(IntI) & ", "
                Else
                    StrInSQLs(IntI) = StrInSQLs(IntI) & "0, "
                End If

                'YobiMemo0
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'" & MjComStringProc.P_GetForDbSetString(StrYobiMemo0s(IntI)) & "', "

                'YobiMemo1
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'" & MjComStringProc.P_GetForDbSetString(StrYobiMemo1s(IntI)) & "', "

                'YobiMemo2
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'<" & InStrTargetYYYY & InStrTargetMM & "-" & InIntDateMode & "-" & InIntTypeMode & "-N-" & InStrPrintMode & ">" & MjComStringProc.P_GetForDbSetString(StrYobiMemo2s(IntI)) & "', "

                'YobiMemo3-9
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'" & MjComStringProc.P_GetForDbSetString(StrYobiMemo3s(IntI)) & "', "
                ' YobiMemo2, just above, is prefixed with a tag of the form <year+month-date
                ' mode-type mode-N-print mode>; for example, date mode 1, type mode 221 and print
                ' mode 0 end the tag with "-1-221-N-0>".
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'" & MjComStringProc.P_GetForDbSetString(StrYobiMemo4s(IntI)) & "', "
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'" & MjComStringProc.P_GetForDbSetString(StrYobiMemo5s(IntI)) & "', "
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'" & MjComStringProc.P_GetForDbSetString(StrYobiMemo6s(IntI)) & "', "
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'" & MjComStringProc.P_GetForDbSetString(StrYobiMemo7s(IntI)) & "', "
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'" & MjComStringProc.P_GetForDbSetString(StrYobiMemo8s(IntI)) & "', "
                StrInSQLs(IntI) = StrInSQLs(IntI) & "'" & MjComStringProc.P_GetForDbSetString(StrYobiMemo9s(IntI)) & "', "

                ' The five amounts are written as unquoted numbers in the same order as
                ' IkkatsuZenkai to IkkatsuSeikyu.
                StrInSQLs(IntI) = StrInSQLs(IntI) & "" & DblIkkatsuZenkais(IntI) & ", "
                StrInSQLs(IntI) = StrInSQLs(IntI) & "" & DblIkkatsuNyukins(IntI) & ", "
                StrInSQLs(IntI) = StrInSQLs(IntI) & "" & DblIkkatsuZans(IntI) & ", "
                StrInSQLs(IntI) = StrInSQLs(IntI) & "" & DblIkkatsuUris(IntI) & ", "
                StrInSQLs(IntI) = StrInSQLs(IntI) & "" & DblIkkatsuSeikyus(IntI) & ", "

                '適用税率
                StrInSQLs(IntI) = StrInSQLs(IntI) & "0, "

                '消費税区分
                StrInSQLs(IntI) = StrInSQLs(IntI) & "0, "

                '端数処理
                StrInSQLs(IntI) = StrInSQLs(IntI) & "0) "
            Next


            ' StrInSqlSubs also leaves slot 0 empty; the write loop starts at 1.
            IntIndexListKei = 0
            ReDim StrInSqlSubs(IntIndexListKei)

            ' IntRecCountSubRtn is reused here as a counter of customer groups, starting at 1 and
            ' going up on each change of OrderNo.
            IntZyushin = 0
            IntPageSub = 1
            IntNoZyushinGei = 0
            IntRecCountSubRtn = 1
            IntTmpNoIndex = 0

            'Sub
            For IntI = 1 To UBound(StrOrderNos)

                IntIndexListKei = IntIndexListKei + 1
                ReDim Preserve StrInSqlSubs(IntIndexListKei)


                IntZyushin = IntZyushin + 1

                ' The first detail row sets the current page group, so the change test below is
                ' false for it.
                If IntZyushin = 1 Then
                    IntTmpNoIndex = CInt(StrOrderNos(IntI))
                End If

                ' When OrderNo changes, the previous customer's page is topped up with filler
                ' rows. The slot just allocated for the current row receives the first filler, and
                ' each filler allocates the next slot, so the current row ends up in the last slot
                ' and the order of rows is preserved.
                If IntTmpNoIndex <> StrOrderNos(IntI) Then

                    '------------------------------------------------------------------
                    'P5 すでに帳票ページ数以内の行数しかない場合 の帳票ページ追加処理
                    '------------------------------------------------------------------
                    If IntNoZyushinGei < LLngMeisaiMaxGyo Then
                        ' Example with 41 lines per page: a customer with one real line at BlcNo 1
                        ' receives fillers for BlcNo 2 to 41, all on page 1.
                        For IntJ = IntNoZyushinGei + 1 To LLngMeisaiMaxGyo
                            IntNoZyushinGei = IntNoZyushinGei + 1
                            StrInSqlSubs(IntIndexListKei) = P_SetMemberDataDefault(IntTmpNoIndex.ToString, IntNoZyushinGei, "0", IntPageSub, 1)
                            IntIndexListKei = IntIndexListKei + 1
                            ReDim Preserve StrInSqlSubs(IntIndexListKei)
                        Next
                    End If

                    ' A new customer restarts at page 1 with no lines used.
                    IntPageSub = 1
                    IntNoZyushinGei = 0
                    IntTmpNoIndex = CInt(StrOrderNos(IntI))
                    IntRecCountSubRtn = IntRecCountSubRtn + 1
                End If

                IntNoZyushinGei = IntNoZyushinGei + 1

                If IntNoZyushinGei > LLngMeisaiMaxGyo Then
                    IntPageSub = IntPageSub + 1
                    IntNoZyushinGei = 1
                End If

                ' The values are built in the same column order as StrInSQL02; BlcNo takes the
                ' line number within the page, not a running index.
                StrInSqlSubs(IntIndexListKei) = ""
                StrInSqlSubs(IntIndexListKei) = StrInSqlSubs(IntIndexListKei) & StrOrderNos(IntI) & ", "               'OrderNo
                StrInSqlSubs(IntIndexListKei) = StrInSqlSubs(IntIndexListKei) & IntNoZyushinGei & ", "          'BlcNo
                StrInSqlSubs(IntIndexListKei) = StrInSqlSubs(IntIndexListKei) & IntBlcNoSubs(IntI) & ", "                               'BlcNoSub
                StrInSqlSubs(IntIndexListKei) = StrInSqlSubs(IntIndexListKei) & IntShohinIdKeys(IntI) & ", "                               'MfShohinIdKey
                StrInSqlSubs(IntIndexListKei) = StrInSqlSubs(IntIndexListKei) & "'" & StrGrp1Meisai(IntI) & "', "        'Grp1
                StrInSqlSubs(IntIndexListKei) = StrInSqlSubs(IntIndexListKei) & "'" & StrGrp2Meisai(IntI) & "', "        'Grp2
                StrInSqlSubs(IntIndexListKei) = StrInSqlSubs(IntIndexListKei) & "'" & StrGrp3Meisai(IntI) & "', "        'Grp3
                StrInSqlSubs(IntIndexListKei) = StrInSqlSubs(IntIndexListKei) & "'" & StrGrp4Meisai(IntI) & "', "        'Grp4
                StrInSqlSubs(IntIndexListKei) = StrInSqlSubs(IntIndexListKei) & "'" & MjComStringProc.P_GetForDbSetString(StrHinmei(IntI)) & "', "       '品名,摘要
                StrInSqlSubs(IntIndexListKei) = StrInSqlSubs(IntIndexListKei) & "'" & StrPrice(IntI) & "', "            '単価
                StrInSqlSubs(IntIndexListKei) = StrInSqlSubs(IntIndexListKei) & "'" & StrSuuryou(IntI) & "', "                 '数量
                StrInSqlSubs(IntIndexListKei) = StrInSqlSubs(IntIndexListKei) & "'" & StrTani(IntI) & "', "                '単位
                StrInSqlSubs(IntIndexListKei) = StrInSqlSubs(IntIndexListKei) & "'" & StrBuhinMoney(IntI) & "', "      'BuhinMoney
                StrInSqlSubs(IntIndexListKei) = StrInSqlSubs(IntIndexListKei) & "'" & StrGijutsuMoney(IntI) & "', "          'GijutsuMoney
                StrInSqlSubs(IntIndexListKei) = StrInSqlSubs(IntIndexListKei) & "'" & StrShohiyoMoney(IntI) & "', "             'ShohiyoMoney
                StrInSqlSubs(IntIndexListKei) = StrInSqlSubs(IntIndexListKei) & "'', "                  'Tax
                ' Pages holds the computed page, while MaxPages is written as the literal 1.
                StrInSqlSubs(IntIndexListKei) = StrInSqlSubs(IntIndexListKei) & IntPageSub & ", "                '表示ページ数
                StrInSqlSubs(IntIndexListKei) = StrInSqlSubs(IntIndexListKei) & "1, "
                StrInSqlSubs(IntIndexListKei) = StrInSqlSubs(IntIndexListKei) & "" & DblIkkatsuKazeiMoney(IntI) & ", "                '一括課税対象額
                StrInSqlSubs(IntIndexListKei) = StrInSqlSubs(IntIndexListKei) & "" & DblIkkatsuNebiki(IntI) & ", "                '一括値引
                StrInSqlSubs(IntIndexListKei) = StrInSqlSubs(IntIndexListKei) & "" & DblIkkatsuHiKazeiMoney(IntI) & ", "                '一括非課税対象額
                StrInSqlSubs(IntIndexListKei) = StrInSqlSubs(IntIndexListKei) & "" & DblIkkatsuKazeiTax(IntI) & ", "                '一括消費税額
                StrInSqlSubs(IntIndexListKei) = StrInSqlSubs(IntIndexListKei) & "'" & StrIkkatsuTaxKbn(IntI) & "', "                '消費税区分
                StrInSqlSubs(IntIndexListKei) = StrInSqlSubs(IntIndexListKei) & "" & DblIkkatsuTaxRitsu(IntI) & ", "                '税率
                StrInSqlSubs(IntIndexListKei) = StrInSqlSubs(IntIndexListKei) & "" & DblIkkatsuSeikyuMem(IntI) & ", "                '請求メモ
                StrInSqlSubs(IntIndexListKei) = StrInSqlSubs(IntIndexListKei) & "" & DblIkkatsuNyukinMem(IntI) & ", "                '入金メモ
                StrInSqlSubs(IntIndexListKei) = StrInSqlSubs(IntIndexListKei) & "'" & StrDateSaled(IntI) & "') "

            Next
            'P5 最終ページがいかなる行数にかかわらず帳票ページ数の行数とする

            If IntNoZyushinGei < LLngMeisaiMaxGyo Then
                ' Pads the last customer's final page the same way, because no further change of
                ' OrderNo triggers the padding inside the loop.
                For IntJ = IntNoZyushinGei + 1 To LLngMeisaiMaxGyo
                    IntIndexListKei = IntIndexListKei + 1
                    ReDim Preserve StrInSqlSubs(IntIndexListKei)
                    IntNoZyushinGei = IntNoZyushinGei + 1
                    StrInSqlSubs(IntIndexListKei) = P_SetMemberDataDefault(IntTmpNoIndex.ToString, IntNoZyushinGei, "0", IntPageSub, 1)
                Next
            End If

            ' All header and detail inserts run in one transaction, so a failure leaves neither
            ' table partly written for this run.
            CmPubCnectTemp = ComMjOLE.PubCnectTemp1.BeginTransaction(IsolationLevel.ReadCommitted)

            '   一時ファイル書込み
            StertTransErr = 0
            IntRecCount = 0
            Try
            '請求書メイン
            For IntI = 1 To UBound(StrInSQLs)
                ' Blank entries are skipped and are not counted.
                If Trim(StrInSQLs(IntI) & Space(1)) <> "" Then
                    ' A new command is created for each statement and bound to the open
                    ' transaction, which is required for commands on a connection that has an
                    ' active transaction.
                    CmCurrentTemp1 = New OleDb.OleDbCommand(StrInSQL01 & StrInSQLs(IntI), ComMjOLE.PubCnectTemp1)
                    CmCurrentTemp1.Transaction = CmPubCnectTemp
                    CmCurrentTemp1.ExecuteNonQuery()
                    CmCurrentTemp1.Dispose()
                    IntRecCount = IntRecCount + 1
                End If
            Next
            If StertTransErr = 0 Then
                '請求書サブ
                For IntI = 1 To UBound(StrInSqlSubs)
                    ' Detail rows are inserted only after all header rows, in the order the paging
                    ' loop built them.
                    If Trim(StrInSqlSubs(IntI) & Space(1)) <> "" Then
                        CmCurrentTemp2 = New OleDb.OleDbCommand(StrInSQL02 & StrInSqlSubs(IntI), ComMjOLE.PubCnectTemp1)
                        CmCurrentTemp2.Transaction = CmPubCnectTemp
                        CmCurrentTemp2.ExecuteNonQuery()
                        CmCurrentTemp2.Dispose()
                        IntRecCount = IntRecCount + 1
                    End If
                Next
            End If
            Catch ex As Exception
                ' Any exception from either loop stops the remaining inserts and marks the run for
                ' rollback.
                StertTransErr = 1
            End Try
            ' Rollback on error; commit only when at least one statement ran.
            If StertTransErr > 0 Then
                CmPubCnectTemp.Rollback()
            ElseIf IntRecCount > 0 Then
                CmPubCnectTemp.Commit()
                ' The return value is the number of header rows, i.e. the number of customers
                ' written.
                P_MakeTmpRptHHK_IkkatusSaledNone = UBound(StrPrtTitNo)
            End If
            ' The temp database is closed only when this call opened it, so a connection opened by
            ' the caller stays open.
            If BlnSetMdbClose = True Then
                Call ComMjOLE.S_JetMdbCloseTempMdb1()
            End If
        End If

' Shared exit for the database-open failure; the return value stays at its default 0.
PalaBye2:
    End Function
End Module
