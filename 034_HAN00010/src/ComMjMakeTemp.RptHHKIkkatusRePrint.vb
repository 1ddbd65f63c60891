' Builds the two report work tables for a bulk reprint of the invoices of one billing year, month
' and closing day. It reads every sub row of DtPrintedUrikakeHanSub joined to its
' DtPrintedUrikakeHanMain row, sorted by OrderNo. Each change of OrderNo closes one header INSERT
' for TmpRptHANA4WPMain. Each sub row becomes one or more detail lines, because long item names
' are wrapped by measured print width. Detail lines are then paged per order, the last page of
' each order is padded with blank rows, and after clearing both work tables all statements run in
' one transaction. The function returns the number of header rows only when that transaction
' commits, otherwise 0; each database is closed only if this function opened it.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module ComMjMakeTemp


    '   機能：　印刷用Tempテーブルを作成する　一括印刷再印刷用
    '           (削除してから作成する)
    '
    '   返り：　作成したデータ数
    '
    '   機能説明
    '       一括印刷用Tempテーブルを作成する。
    '           フォームへのデータセット用です。
    '   引数説明
    '       InIntDateMode       : 日付書式
    '       InStrTargetYYYY     : 年
    '       InStrTargetMM       : 月
    '       InStrTargetDD       : 締日
    '       InIntTypeMode       : Tempテーブルのモード Index番号
    Public Function P_MakeTmpRptHHK_IkkatusRePrint(ByVal InIntDateMode As Integer, ByVal InStrTargetYYYY As String, ByVal InStrTargetMM As String, ByVal InStrTargetDD As String, ByVal InIntTypeMode As Integer) As Integer

        '************************************************************
        '   変数定義
        '************************************************************
        Dim IntTmpMdb1Open As Boolean = False                   '   状態（オープンON/OFF）
        ' True only when this function opened the data database itself, so that it closes only
        ' what it opened and leaves a connection opened by the caller untouched.
        Dim IntDataMdbOpen As Boolean                           '   状態（オープンON/OFF）
        ' When True, the WHERE clause also accepts sub rows whose closing day is NULL or 0, which
        ' are treated as month-end closings.
        Dim BlnShimeMatsu As Boolean                            '   月末締め判定
        Dim boolComplete As Boolean
        Dim boolFomCompleteFlg As Boolean

        Dim CnRs As OleDb.OleDbDataReader                       '   データセット(NO1)
        Dim CmRs As OleDb.OleDbCommand                          '   データセットコマンド(NO1)
        Dim obc As System.Data.OleDb.OleDbCommand
        Dim obcMain As System.Data.OleDb.OleDbCommand
        Dim myTrans As System.Data.OleDb.OleDbTransaction

        ' Per-detail-line parallel arrays, all indexed by IntInsRecNo from 1 upward; index 0 is
        ' sized but never filled or written out.
        Dim dblIkkatsuHiKazeiMoneyM() As Double
        Dim dblIkkatsuKazeiMoneyM() As Double
        Dim dblIkkatsuKazeiTaxM() As Double
        Dim dblIkkatsuNebikiM() As Double
        Dim dblIkkatsuNyukinMemM() As Double
        Dim dblIkkatsuSeikyuMemM() As Double
        Dim dblIkkatsuTaxRitsuM() As Double

        ' Print width of the candidate item-name segment, compared against dblWkMaxWidth while
        ' wrapping.
        Dim intNowWidth As Double
        Dim dblWkMaxWidth As Double                             '   品名の印字幅

        Dim ndateSystem As Date
        Dim StrTotalMoney As String
        Dim StrExcludedMoney As String

        ' Counts rows in the detail SQL loop; only its first value matters, where it seeds
        ' intOldOrderNo from the first row.
        Dim intYokoListPageCnt As Integer
        Dim IntSHINMEISu As Integer
        Dim intOldOrderNo As Integer
        Dim cnt As Integer
        Dim intErrCnt As Integer
        ' Starts at 0 and is incremented before every store, so the last used index equals the
        ' number of detail lines produced.
        Dim IntInsRecNo As Integer                              '   Tempテーブル用カウンター
        Dim intSQLRecMax As Integer
        Dim intInsCnt As Integer
        Dim intSQLRecNo As Integer
        Dim IntWkStrSize As Integer
        Dim intNowLen As Integer
        ' Number of rows already placed on the current page of the current order; it is also
        ' reused as a run length while counting pages.
        Dim intListSu As Integer                                '   レコード埋め数
        Dim intDBFieldMax As Integer
        ' Page capacities: intInputRecordMaxYoko2 is the capacity currently in force,
        ' intInputRecordMaxYoko3 applies from page 2 onward, and intInputRecordMaxYoko keeps the
        ' first-page value so it can be restored at each new order.
        Dim intInputRecordMaxYoko As Integer
        Dim intInputRecordMaxYoko2 As Integer
        Dim intInputRecordMaxYoko3 As Integer
        Dim intNowPage As Integer
        Dim intListPage As Integer
        Dim IntStartPoint As Integer

        ' ArrSplitNum holds each line's own index, ArrSplit is always 1 and is written as
        ' BlcNoSub, and ArrSplitImg holds MfShohinIdKeyM copied to every wrapped line of the item.
        Dim ArrSplitNum() As Integer
        Dim ArrSplit() As Integer
        ' Page count of each order in order of appearance, from index 1; the detail loop reads it
        ' through intSQLRecMax.
        Dim arrIntListPages() As Integer
        Dim ArrSplitImg() As Integer

        Dim arrBuhinMoney() As String
        ' arrUpdateSQLMain holds complete header INSERT statements from index 1, while
        ' arrUpdateSQL holds only the value list of each detail row and gets StrInto1 prefixed at
        ' execution time.
        Dim arrUpdateSQLMain() As String
        Dim arrUpdateSQL() As String
        Dim strDateSaledM() As String
        Dim arrGijutsuMoney() As String
        Dim arrGrp1() As String
        Dim arrGrp2() As String
        Dim arrGrp3() As String
        Dim arrGrp4() As String
        Dim arrDbFieldHead() As String
        Dim strIkkatsuTaxKbnM() As String
        Dim ArrSplitHead() As String
        Dim arrDbFieldName() As String
        Dim arrDbSortJun() As String
        Dim arrPRICE() As String
        Dim arrShohiyoMoney() As String
        Dim arrSuryo() As String
        Dim arrTax() As String
        Dim arrUnit() As String
        ' Wrapped lines of the current item name; element 0 is unindented and later elements begin
        ' with two spaces.
        Dim strAryHINMEI0() As String

        Dim StrSQL As String                                    '   SQL文
        Dim StrWkSQLMain As String
        Dim StrWkSQLSub As String
        Dim StrWkSQLOrder As String
        Dim StrInto1 As String
        Dim StrSHINMEI As String

        ' Transfer-information lines; they are the same for every order and are copied into header
        ' fields 38 to 42.
        Dim strWkFuriKomiInfo As String
        Dim StrF2 As String
        Dim StrF3 As String
        Dim StrF4 As String
        Dim StrF5 As String

        ' Own-company lines built from P_JishaJohoRead and copied into header fields 43 to 50.
        Dim strJishaNm01 As String
        Dim strJishaNm02 As String
        Dim strJishaYuubin As String
        Dim strJishaAdress As String
        Dim strJishaAdress02 As String
        Dim strJishaFc02 As String
        Dim strJishaWork As String
        Dim StrCarBlackFaxNo As String

        '   締日の判定
        If InStrTargetDD = "99"" then" Then
            BlnShimeMatsu = False
        ElseIf InStrTargetDD = "31" Then
            '月末締めの表示
            BlnShimeMatsu = True
        ElseIf InStrTargetYYYY & InStrTargetMM & InStrTargetDD = P_DateFormat2(P_GetDateFinishDay(InStrTargetYYYY & "/" & InStrTargetMM & "/01"), 201) Then
            ' A day that equals the month's last day as formatted by P_DateFormat2 with mode 201
            ' is also treated as month-end, so a closing on the real last day of a short month
            ' matches the same rows as "31".
            BlnShimeMatsu = True
        Else
            BlnShimeMatsu = False
        End If

        '   変数初期化
        P_MakeTmpRptHHK_IkkatusRePrint = 0                  '       関数戻り値(作ったレコードカウント)

        '   帳票種類ごとの１ページ行数と印字幅
        Select Case InIntTypeMode
            ' For type modes 201 to 204 the line counts come from margine.ini under the key for
            ' this mode: with the value "0", modes 201 and 204 get 38 lines on every page and 202
            ' and 203 get 33 on page 1 and 38 later; any other value gives 28 and 33.
            Case 201, 202, 203, 204
                If P_IniRead(PubStrCurrentPath & "margine.ini", ObjCnAppKeyHaed & InIntTypeMode.ToString(), ObjCnKeyRptType, "0") = "0" Then
                    Select Case InIntTypeMode
                        Case 201, 204
                            intInputRecordMaxYoko2 = 38
                            intInputRecordMaxYoko3 = 38
                        Case Else
                            intInputRecordMaxYoko2 = 33
                            intInputRecordMaxYoko3 = 38
                    End Select
                Else
                    intInputRecordMaxYoko2 = 28
                    intInputRecordMaxYoko3 = 33
                End If
                dblWkMaxWidth = 410
            ' Modes 221, 222 and 224 use 41 lines on every page and a narrower name width of 372.
            Case 221, 222, 224
                intInputRecordMaxYoko2 = 41
                intInputRecordMaxYoko3 = 41
                dblWkMaxWidth = 372
            ' Any other mode returns 0 at once, before any database is opened or any table is
            ' cleared.
            Case Else
                Exit Function
        End Select
        ' The first-page capacity is saved here because intInputRecordMaxYoko2 is changed to the
        ' later-page value while details are paged and must be restored for each new order.
        intInputRecordMaxYoko = intInputRecordMaxYoko2

        ' Source tables read for the reprint; the work tables written later are TmpRptHANA4WPMain
        ' and TmpRptHANA4WPSub.
        Dim StrMainTable As String = "DtPrintedUrikakeHanMain"
        Dim StrSubTable As String = "DtPrintedUrikakeHanSub"

        '   システム日付の取得
        ndateSystem = DateTime.Now


        ' The company data arrives as one tab-separated string; indexes 0 to 16 are read below, so
        ' a string with fewer fields raises an index error here.
        Dim ArrJishaJohoTakusou As String = P_JishaJohoRead()
        Dim ArrJishaDataTakusou() As String = ArrJishaJohoTakusou.Split(vbTab)


        '   可変ヘッダー
        strWkFuriKomiInfo = "(お振込先)"
        ' StrF2 joins fields 9 and 10, and StrF3 joins fields 14 and 11, each with one space
        ' between.
        StrF2 = ArrJishaDataTakusou(9) & Space(1) & ArrJishaDataTakusou(10)
        StrF3 = ArrJishaDataTakusou(14) & Space(1) & ArrJishaDataTakusou(11)
        StrF4 = ArrJishaDataTakusou(12)
        StrF5 = ArrJishaDataTakusou(13)

        strJishaNm01 = ArrJishaDataTakusou(0)
        strJishaNm02 = ArrJishaDataTakusou(1)
        strJishaYuubin = "〒" & ArrJishaDataTakusou(2)
        strJishaAdress02 = ArrJishaDataTakusou(3) & ArrJishaDataTakusou(4) & ArrJishaDataTakusou(5) & ArrJishaDataTakusou(6)
        If (strJishaAdress02.Length() <= 24) Then
            strJishaAdress = strJishaAdress02
            strJishaAdress02 = ""
            strJishaFc02 = ""
        Else
            strJishaAdress02 = ArrJishaDataTakusou(3) & ArrJishaDataTakusou(4) & ArrJishaDataTakusou(5)
            If (strJishaAdress02.Length() <= 24) Then
                strJishaAdress = strJishaAdress02
                ' Part 6 is prefixed with 24 full-width spaces and then cut to 23 characters by
                ' P_GetStringRight before it goes on the second address line.
                strJishaAdress02 = P_GetStringRight(VB.StrConv(VB.Space(24), VbStrConv.Wide, 0) & ArrJishaDataTakusou(6), 23)
                strJishaFc02 = ""
            Else
                strJishaAdress = ArrJishaDataTakusou(3) & ArrJishaDataTakusou(4)
                strJishaAdress02 = ArrJishaDataTakusou(5)
                strJishaFc02 = ArrJishaDataTakusou(6)
            End If
        End If

        ' strJishaWork ends up in header field JishaTelFax and StrCarBlackFaxNo in UserNmTopInfo,
        ' by position in strDbField.
        strJishaWork = ArrJishaDataTakusou(7) & Space(1) & ArrJishaDataTakusou(8)
        StrCarBlackFaxNo = ArrJishaDataTakusou(16)

        '   データＤＢから読出しコマンドオブジェクトのセットと読み出し

        StrSQL = "SELECT "

        ' The main columns come first through ".*" because header fields are later read by ordinal
        ' position (CnRs.Item(cntRec)); this requires the main table's column order to match
        ' strDbField for every index not set explicitly.
        StrSQL = StrSQL & StrMainTable & ".* , "                                                          '   メインテーブル

        ' Sub columns get an "M" suffix so they do not collide with same-named main columns
        ' returned by ".*", and are read by name.
        StrSQL = StrSQL & StrSubTable & ".OrderNo as OrderNoM, "                                         '   サブテーブル
        StrSQL = StrSQL & StrSubTable & ".BlcNo as BlcNoM, "
        StrSQL = StrSQL & StrSubTable & ".BlcNoSub as BlcNoSubM, "
        StrSQL = StrSQL & StrSubTable & ".MfShohinIdKey as MfShohinIdKeyM, "
        StrSQL = StrSQL & StrSubTable & ".Grp1 as Grp1M, "
        StrSQL = StrSQL & StrSubTable & ".Grp2 as Grp2M, "
        StrSQL = StrSQL & StrSubTable & ".Grp3 as Grp3M, "
        StrSQL = StrSQL & StrSubTable & ".Grp4 as Grp4M, "
        StrSQL = StrSQL & StrSubTable & ".HINMEI as HINMEIM, "
        StrSQL = StrSQL & StrSubTable & ".PRICE as PRICEM, "
        StrSQL = StrSQL & StrSubTable & ".Suryo as SuryoM, "
        StrSQL = StrSQL & StrSubTable & ".Unit as UnitM, "
        StrSQL = StrSQL & StrSubTable & ".BuhinMoney as BuhinMoneyM, "
        StrSQL = StrSQL & StrSubTable & ".GijutsuMoney as GijutsuMoneyM, "
        StrSQL = StrSQL & StrSubTable & ".ShohiyoMoney as ShohiyoMoneyM, "
        StrSQL = StrSQL & StrSubTable & ".Tax as TaxM, "
        StrSQL = StrSQL & StrSubTable & ".Pages as PagesM, "
        StrSQL = StrSQL & StrSubTable & ".MaxPages as MaxPagesM, "

        StrSQL = StrSQL & StrSubTable & ".IkkatsuKazeiMoney as IkkatsuKazeiMoneyM, "
        StrSQL = StrSQL & StrSubTable & ".IkkatsuNebiki as IkkatsuNebikiM, "
        StrSQL = StrSQL & StrSubTable & ".IkkatsuHiKazeiMoney as IkkatsuHiKazeiMoneyM, "
        StrSQL = StrSQL & StrSubTable & ".IkkatsuKazeiTax as IkkatsuKazeiTaxM, "
        StrSQL = StrSQL & StrSubTable & ".IkkatsuTaxKbn as IkkatsuTaxKbnM, "
        StrSQL = StrSQL & StrSubTable & ".IkkatsuTaxRitsu as IkkatsuTaxRitsuM, "
        StrSQL = StrSQL & StrSubTable & ".IkkatsuSeikyuMem as IkkatsuSeikyuMemM, "
        StrSQL = StrSQL & StrSubTable & ".IkkatsuNyukinMem as IkkatsuNyukinMemM, "
        StrSQL = StrSQL & StrSubTable & ".DateSaled as DateSaledM, "

        StrSQL = StrSQL & StrSubTable & ".BillYYYY as BillYYYY_M, "
        StrSQL = StrSQL & StrSubTable & ".BillMM as BillMM_M "

        ' A LEFT JOIN from sub to main on OrderNo, BillYYYY and BillMM returns every sub row; when
        ' no main row matches, all main columns are NULL and read back as empty strings.
        StrWkSQLMain = "FROM " & StrSubTable & " LEFT JOIN " & StrMainTable & " ON "
        StrWkSQLMain = StrWkSQLMain & "(" & StrSubTable & ".OrderNo = " & StrMainTable & ".OrderNo) AND "
        StrWkSQLMain = StrWkSQLMain & "(" & StrSubTable & ".BillYYYY = " & StrMainTable & ".BillYYYY) AND "
        StrWkSQLMain = StrWkSQLMain & "(" & StrSubTable & ".BillMM = " & StrMainTable & ".BillMM) "

        '   取得条件 Where
        StrWkSQLSub = " WHERE("

        ' Year and month are compared as text padded to four and two digits, so month "7" matches
        ' the stored value "07".
        StrWkSQLSub = StrWkSQLSub & "(" & StrSubTable & ".BillYYYY='" & P_NumFormatVB(InStrTargetYYYY, "0000") & "') And "
        StrWkSQLSub = StrWkSQLSub & "(" & StrSubTable & ".BillMM='" & P_NumFormatVB(InStrTargetMM, "00") & "') And "

        If BlnShimeMatsu Then
            ' For month-end the closing day matches the given day, NULL or 0; for example with
            ' "31", rows stored as 31, NULL or 0 are all included.
            StrWkSQLSub = StrWkSQLSub & "((" & StrSubTable & ".BillShimeDay=" & P_NumFormatVB(InStrTargetDD, "00") & ") OR "
            StrWkSQLSub = StrWkSQLSub & " (" & StrSubTable & ".BillShimeDay Is Null) OR "
            StrWkSQLSub = StrWkSQLSub & " (" & StrSubTable & ".BillShimeDay = 0) ) "     'NULL値を月締とする。
        Else
            ' Otherwise only rows whose BillShimeDay equals the given day are selected; the day is
            ' padded to two digits but not quoted.
            StrWkSQLSub = StrWkSQLSub & "(" & StrSubTable & ".BillShimeDay=" & P_NumFormatVB(InStrTargetDD, "00") & ") "
        End If

        StrWkSQLSub = StrWkSQLSub & ") "

        ' Sorting by OrderNo is required: order breaks are detected only by comparing with the
        ' previous row, so unsorted rows would split one order into several headers and page
        ' groups.
        StrWkSQLOrder = " ORDER BY " & StrSubTable & ".OrderNo ," & StrSubTable & ".BlcNo, " & StrSubTable & ".BlcNoSub; "

        StrSQL = StrSQL & StrWkSQLMain & StrWkSQLSub & StrWkSQLOrder

        '   データＤＢオープン
        '   既にオープンされている場合はそのまま使用する
        IntDataMdbOpen = False
        ' The data database is opened only when it is not already open; on failure the function
        ' returns 0 after the message.
        If PubBlnOpenModeDataPrtData = False Then
            IntDataMdbOpen = True
            If P_JetMdbOpenDataMDBPrtData(True) = False Then
                Call S_MsgBox("データベースオープンエラー TEMP1" & vbCrLf & PubStrTmpFullName1, "S", 1)
                Exit Function
            End If
        End If

        ' The reader stays open for the whole grouping loop and is closed only after the last
        ' header is built.
        CmRs = New OleDb.OleDbCommand(StrSQL, PubCnDatPrtData)            '   データセット(OrderNo)
        CnRs = CmRs.ExecuteReader

        ' Every parallel array starts with one unused element at index 0 and grows by one element
        ' per detail line.
        IntInsRecNo = 0
        ReDim arrDbSortJun(IntInsRecNo)
        ReDim ArrSplitNum(IntInsRecNo)
        ReDim ArrSplit(IntInsRecNo)
        ReDim ArrSplitImg(IntInsRecNo)
        ReDim arrGrp1(IntInsRecNo)
        ReDim arrGrp2(IntInsRecNo)
        ReDim arrGrp3(IntInsRecNo)
        ReDim arrGrp4(IntInsRecNo)
        ReDim arrDbFieldHead(IntInsRecNo)
        ReDim arrPRICE(IntInsRecNo)
        ReDim arrSuryo(IntInsRecNo)
        ReDim arrUnit(IntInsRecNo)
        ReDim arrTax(IntInsRecNo)
        ReDim arrBuhinMoney(IntInsRecNo)
        ReDim arrGijutsuMoney(IntInsRecNo)
        ReDim arrShohiyoMoney(IntInsRecNo)
        ReDim dblIkkatsuKazeiMoneyM(IntInsRecNo)
        ReDim dblIkkatsuNebikiM(IntInsRecNo)
        ReDim dblIkkatsuHiKazeiMoneyM(IntInsRecNo)
        ReDim dblIkkatsuKazeiTaxM(IntInsRecNo)
        ReDim strIkkatsuTaxKbnM(IntInsRecNo)
        ReDim dblIkkatsuTaxRitsuM(IntInsRecNo)
        ReDim dblIkkatsuSeikyuMemM(IntInsRecNo)
        ReDim dblIkkatsuNyukinMemM(IntInsRecNo)
        ReDim strDateSaledM(IntInsRecNo)

        ' This list sets both the TmpRptHANA4WPMain column order and the meaning of every
        ' ArrSplitHead index: for example 1 and 2 are TopRight1 and TopRight2, 38 to 50 are the
        ' transfer and company fields, 53 is YobiMemo0, and 67 is IkkatsuSeikyu.
        Dim strDbField As String = "OrderNo,TopRight1,TopRight2,CarNameCarKindNm,GradeType,Katashiki,TorokuNo,ShadaiBango,SokoKyori,KatashikiRuibetsuNo,ShonenTorokuGEEMM,DateShaken,GendokiKatashiki,DateToroku,CustomerCd,CutomerName,CustomerKana,CustomerGroupName,CustomerStaffName,CutomerCityCd,CutomerPostNo,CutomerAddress1,CutomerAddress2,CutomerAddress3,CutomerTelNoView,CodeView,CustomerCarId,Notes,StaffName,StaffCd,BuhinMoneyTotal,GijutsuMoneyTotal,ShohiyoMoneyTotal,TaxInfo,KazeiTotal,HikazeiTotal,ShohizeiMoney,TotalMoney,Furikomi1,Furikomi2,Furikomi3,Furikomi4,Furikomi5,JishaNm1,JishaNm2,JishaPostNo,JishaAdress1,JishaAdress2,JishaAdress3,JishaTelFax,UserNmTopInfo,HanbaiKbnNm,BillingCd,YobiMemo0,YobiMemo1,YobiMemo2,YobiMemo3,YobiMemo4,YobiMemo5,YobiMemo6,YobiMemo7,YobiMemo8,YobiMemo9,IkkatsuZenkai,IkkatsuNyukin,IkkatsuZan,IkkatsuUri,IkkatsuSeikyu"

        '---ヘッダー---

        'フィールド名の取り込み
        arrDbFieldName = strDbField.Split(","c)

        'DB項目数を求める
        ReDim ArrSplitHead(UBound(arrDbFieldName))
        ' 68 names give intDBFieldMax = 67, the last index in both the column list and
        ' ArrSplitHead.
        intDBFieldMax = UBound(arrDbFieldName)

        ' Starting from 0 makes the first row count as an order break unless its OrderNo is 0.
        intOldOrderNo = 0
        ' Leaves ArrSplitHead(0) empty, so the break on the first row emits no header because
        ' nothing has been collected yet.
        ReDim ArrSplitHead(UBound(arrDbFieldName))


        'ヘッダをSQL文にして保持
        intSQLRecMax = 0
        ' Slot 0 stays empty; headers are stored from index 1, and the execution loop later starts
        ' at 1 too.
        ReDim arrUpdateSQLMain(intSQLRecMax)

        Do While CnRs.Read()
            If CnRs.HasRows Then
                '   ブレイクしたらメインのレコードをセットする（最初のＲＥＣは除く)
                If intOldOrderNo <> CType(CnRs.Item("OrderNoM").ToString(), Integer) Then
                    ' A header is emitted only when its OrderNo field is non-blank, which skips
                    ' the initial empty buffer and also orders whose main row was missing from the
                    ' join.
                    If Trim(ArrSplitHead(0) & Space(1)) <> "" Then

                        '1行追加
                        intSQLRecMax = intSQLRecMax + 1
                        ReDim Preserve arrUpdateSQLMain(intSQLRecMax)

                        '-----------------------------------------------------
                        '1.追加するテーブル名とフィールド名のセット
                        '-----------------------------------------------------
                        arrUpdateSQLMain(intSQLRecMax) = "INSERT INTO TmpRptHANA4WPMain"
                        arrUpdateSQLMain(intSQLRecMax) = arrUpdateSQLMain(intSQLRecMax) & " ("
                        ' Builds the column list from strDbField, ending the last name with ")"
                        ' instead of a comma.
                        For cnt = 0 To intDBFieldMax
                            If cnt = intDBFieldMax Then
                                arrUpdateSQLMain(intSQLRecMax) = arrUpdateSQLMain(intSQLRecMax) & arrDbFieldName(cnt) & ") "
                            Else
                                arrUpdateSQLMain(intSQLRecMax) = arrUpdateSQLMain(intSQLRecMax) & arrDbFieldName(cnt) & ", "
                            End If
                        Next

                        '-----------------------------------------------------
                        '2.追加するデータをセットする(データの型別に)
                        '-----------------------------------------------------

                        arrUpdateSQLMain(intSQLRecMax) = arrUpdateSQLMain(intSQLRecMax) & "values ("

                        ' Fields 0, 14, 19, 26, 29, 52 and 63 to 66 are written unquoted as
                        ' numbers, and so is the last field 67, which closes the list. Every other
                        ' field is quoted after passing through P_GetForDbSetString.
                        For cnt = 0 To intDBFieldMax
                            Select Case cnt
                                Case 0, 14, 19, 26, 29, 52, 63 To 66
                                    arrUpdateSQLMain(intSQLRecMax) = arrUpdateSQLMain(intSQLRecMax) & ArrSplitHead(cnt) & ", "
                                Case Else
                                    If cnt = intDBFieldMax Then
                                        arrUpdateSQLMain(intSQLRecMax) = arrUpdateSQLMain(intSQLRecMax) & ArrSplitHead(cnt) & ") "
                                    Else
                                        arrUpdateSQLMain(intSQLRecMax) = arrUpdateSQLMain(intSQLRecMax) & "'" & P_GetForDbSetString(ArrSplitHead(cnt)) & "', "
                                    End If
                            End Select
                        Next
                        ' Clears the buffer so that no value from the finished order carries over
                        ' into the next one.
                        ReDim ArrSplitHead(UBound(arrDbFieldName))

                    End If

                    '次のOrderNoをセットする
                    intOldOrderNo = CType(CnRs.Item("OrderNoM").ToString(), Integer)

                    ' Reset for each order; Case 1 calls P_TopRightMake with these two strings
                    ' before Cases 2 and 53 copy them into TopRight2 and YobiMemo0.
                    StrTotalMoney = ""
                    StrExcludedMoney = ""

                    '   ヘッダ項目の取得
                    For cntRec As Integer = 0 To intDBFieldMax
                        Select Case cntRec
                            Case 1
                                ' TopRight1 is computed from the order number, target year and
                                ' month, both TopRight columns and the type mode instead of being
                                ' copied from the row.
                                ArrSplitHead(1) = P_TopRightMake(InIntDateMode, CnRs.Item("OrderNo").ToString() & "", InStrTargetYYYY, InStrTargetMM, CnRs.Item("TopRight1").ToString(), InIntTypeMode, CnRs.Item("TopRight2").ToString(), StrTotalMoney, StrExcludedMoney)
                            Case 2
                                ArrSplitHead(2) = StrExcludedMoney
                            ' Indexes 38 to 50 are filled from the company and transfer values
                            ' read once above, so they are the same in every header; the block
                            ' repeats for each index in the range with the same result.
                            Case 38 To 50 '（振込先・自社情報）
                                ArrSplitHead(38) = strWkFuriKomiInfo
                                ArrSplitHead(39) = StrF2
                                ArrSplitHead(40) = StrF3
                                ArrSplitHead(41) = StrF4
                                ArrSplitHead(42) = StrF5
                                ArrSplitHead(43) = strJishaNm01
                                ArrSplitHead(44) = strJishaNm02
                                ArrSplitHead(45) = strJishaYuubin
                                ArrSplitHead(46) = strJishaAdress
                                ArrSplitHead(47) = strJishaAdress02
                                ArrSplitHead(48) = strJishaFc02
                                ArrSplitHead(49) = strJishaWork
                                ArrSplitHead(50) = StrCarBlackFaxNo
                            Case 53
                                ' YobiMemo0 receives StrTotalMoney rather than the stored column
                                ' value.
                                ArrSplitHead(cntRec) = StrTotalMoney

                            Case Else
                                ' Every other header field is taken by column position from the
                                ' main part of the row, so it depends on the ".*" column order.
                                ArrSplitHead(cntRec) = CnRs.Item(cntRec).ToString() & ""
                        End Select
                    Next

                End If

                '---明細---

                IntInsRecNo = IntInsRecNo + 1
                ReDim Preserve arrDbSortJun(IntInsRecNo)
                ReDim Preserve ArrSplitNum(IntInsRecNo)
                ReDim Preserve ArrSplit(IntInsRecNo)
                ReDim Preserve ArrSplitImg(IntInsRecNo)
                ReDim Preserve arrGrp1(IntInsRecNo)
                ReDim Preserve arrGrp2(IntInsRecNo)
                ReDim Preserve arrGrp3(IntInsRecNo)
                ReDim Preserve arrGrp4(IntInsRecNo)
                ReDim Preserve arrDbFieldHead(IntInsRecNo)
                ReDim Preserve arrPRICE(IntInsRecNo)
                ReDim Preserve arrSuryo(IntInsRecNo)
                ReDim Preserve arrUnit(IntInsRecNo)
                ReDim Preserve arrTax(IntInsRecNo)
                ReDim Preserve arrBuhinMoney(IntInsRecNo)
                ReDim Preserve arrGijutsuMoney(IntInsRecNo)
                ReDim Preserve arrShohiyoMoney(IntInsRecNo)
                ReDim Preserve dblIkkatsuKazeiMoneyM(IntInsRecNo)
                ReDim Preserve dblIkkatsuNebikiM(IntInsRecNo)
                ReDim Preserve dblIkkatsuHiKazeiMoneyM(IntInsRecNo)
                ReDim Preserve dblIkkatsuKazeiTaxM(IntInsRecNo)
                ReDim Preserve strIkkatsuTaxKbnM(IntInsRecNo)
                ReDim Preserve dblIkkatsuTaxRitsuM(IntInsRecNo)
                ReDim Preserve dblIkkatsuSeikyuMemM(IntInsRecNo)
                ReDim Preserve dblIkkatsuNyukinMemM(IntInsRecNo)
                ReDim Preserve strDateSaledM(IntInsRecNo)


                ' The OrderNo is kept as text per line and drives both the page counting and the
                ' page breaks later.
                arrDbSortJun(IntInsRecNo) = CnRs.Item("OrderNoM").ToString()
                ArrSplitNum(IntInsRecNo) = IntInsRecNo      'データセットのRecNoを書く
                ArrSplit(IntInsRecNo) = 1                   'データセットのPage-No 初期値1
                ' CInt on the text throws if MfShohinIdKeyM is NULL or not numeric, and the
                ' exception leaves the function.
                ArrSplitImg(IntInsRecNo) = CInt(CnRs.Item("MfShohinIdKeyM").ToString())

                arrGrp1(IntInsRecNo) = CnRs.Item("Grp1M").ToString()
                arrGrp2(IntInsRecNo) = CnRs.Item("Grp2M").ToString()
                arrGrp3(IntInsRecNo) = CnRs.Item("Grp3M").ToString()
                arrGrp4(IntInsRecNo) = CnRs.Item("Grp4M").ToString()

                arrPRICE(IntInsRecNo) = CnRs.Item("PRICEM").ToString()
                arrSuryo(IntInsRecNo) = CnRs.Item("SuryoM").ToString()
                arrUnit(IntInsRecNo) = CnRs.Item("UnitM").ToString()
                arrTax(IntInsRecNo) = CnRs.Item("TaxM").ToString()

                arrBuhinMoney(IntInsRecNo) = CnRs.Item("BuhinMoneyM").ToString()
                arrGijutsuMoney(IntInsRecNo) = CnRs.Item("GijutsuMoneyM").ToString()
                arrShohiyoMoney(IntInsRecNo) = CnRs.Item("ShohiyoMoneyM").ToString()

                '印刷しないもの
                dblIkkatsuKazeiMoneyM(IntInsRecNo) = CDbl(CnRs.Item("IkkatsuKazeiMoneyM").ToString())
                dblIkkatsuNebikiM(IntInsRecNo) = CDbl(CnRs.Item("IkkatsuNebikiM").ToString())
                dblIkkatsuHiKazeiMoneyM(IntInsRecNo) = CDbl(CnRs.Item("IkkatsuHiKazeiMoneyM").ToString())
                dblIkkatsuKazeiTaxM(IntInsRecNo) = CDbl(CnRs.Item("IkkatsuKazeiTaxM").ToString())
                strIkkatsuTaxKbnM(IntInsRecNo) = CnRs.Item("IkkatsuTaxKbnM").ToString()
                dblIkkatsuTaxRitsuM(IntInsRecNo) = CDbl(CnRs.Item("IkkatsuTaxRitsuM").ToString())

                dblIkkatsuSeikyuMemM(IntInsRecNo) = CDbl(CnRs.Item("IkkatsuSeikyuMemM").ToString())
                dblIkkatsuNyukinMemM(IntInsRecNo) = CDbl(CnRs.Item("IkkatsuNyukinMemM").ToString())
                strDateSaledM(IntInsRecNo) = CnRs.Item("DateSaledM").ToString()

                StrSHINMEI = CnRs.Item("HINMEIM").ToString()

                '	品名を印字幅で分割する（２行目以降はIndentする）
                IntStartPoint = 0
                IntWkStrSize = StrSHINMEI.Length
                IntSHINMEISu = IntWkStrSize
                intNowLen = 0
                intNowPage = 0
                ReDim strAryHINMEI0(intNowPage)
                boolComplete = False
                boolFomCompleteFlg = False
                Do While boolComplete = False

                    If intNowPage = 0 Then
                        intNowWidth = P_GetNeedPrintWidthTextVer(ObjCnStrFontNameCP8Seibi, "9", StrSHINMEI.Substring(IntStartPoint, IntWkStrSize))

                    Else
                        intNowWidth = P_GetNeedPrintWidthTextVer(ObjCnStrFontNameCP8Seibi, "9", Space(2) & StrSHINMEI.Substring(IntStartPoint, IntWkStrSize))

                    End If


                    If dblWkMaxWidth >= intNowWidth Then
                        If intNowPage = 0 Then
                            strAryHINMEI0(intNowPage) = StrSHINMEI.Substring(IntStartPoint, IntWkStrSize)
                        Else
                            strAryHINMEI0(intNowPage) = Space(2) & StrSHINMEI.Substring(IntStartPoint, IntWkStrSize)
                        End If
                        intNowLen = intNowLen + IntWkStrSize
                        ' When the characters consumed reach the name length the name is finished;
                        ' an empty name finishes on the first pass if its measured width is within
                        ' the limit.
                        If intNowLen >= IntSHINMEISu Then
                            boolFomCompleteFlg = True
                            boolComplete = True
                        Else
                            ' The next attempt starts right after the stored segment and tries the
                            ' whole remainder on a new line.
                            IntStartPoint = intNowLen
                            IntWkStrSize = IntSHINMEISu - intNowLen
                            intNowPage = intNowPage + 1
                            ReDim Preserve strAryHINMEI0(intNowPage)
                        End If
                    ElseIf IntWkStrSize > 60 Then
                        IntWkStrSize = 60
                    Else
                        IntWkStrSize = IntWkStrSize - 1
                    End If
                Loop


                ' Each wrapped line after the first becomes its own detail line with the same
                ' OrderNo and image key, so the paging below counts it as a printed row.
                For cntImage As Integer = 0 To UBound(strAryHINMEI0)
                    If cntImage > 0 Then
                        IntInsRecNo = IntInsRecNo + 1
                        ReDim Preserve arrDbSortJun(IntInsRecNo)
                        ReDim Preserve ArrSplitNum(IntInsRecNo)
                        ReDim Preserve ArrSplit(IntInsRecNo)
                        ReDim Preserve ArrSplitImg(IntInsRecNo)
                        ReDim Preserve arrGrp1(IntInsRecNo)
                        ReDim Preserve arrGrp2(IntInsRecNo)
                        ReDim Preserve arrGrp3(IntInsRecNo)
                        ReDim Preserve arrGrp4(IntInsRecNo)
                        ReDim Preserve arrDbFieldHead(IntInsRecNo)
                        ReDim Preserve arrPRICE(IntInsRecNo)
                        ReDim Preserve arrSuryo(IntInsRecNo)
                        ReDim Preserve arrUnit(IntInsRecNo)
                        ReDim Preserve arrTax(IntInsRecNo)
                        ReDim Preserve arrBuhinMoney(IntInsRecNo)
                        ReDim Preserve arrGijutsuMoney(IntInsRecNo)
                        ReDim Preserve arrShohiyoMoney(IntInsRecNo)
                        ReDim Preserve dblIkkatsuKazeiMoneyM(IntInsRecNo)
                        ReDim Preserve dblIkkatsuNebikiM(IntInsRecNo)
                        ReDim Preserve dblIkkatsuHiKazeiMoneyM(IntInsRecNo)
                        ReDim Preserve dblIkkatsuKazeiTaxM(IntInsRecNo)
                        ReDim Preserve strIkkatsuTaxKbnM(IntInsRecNo)
                        ReDim Preserve dblIkkatsuTaxRitsuM(IntInsRecNo)
                        ReDim Preserve dblIkkatsuSeikyuMemM(IntInsRecNo)
                        ReDim Preserve dblIkkatsuNyukinMemM(IntInsRecNo)
                        ReDim Preserve strDateSaledM(IntInsRecNo)

                        '2行目以降初期設定
                        arrDbSortJun(IntInsRecNo) = arrDbSortJun(IntInsRecNo - 1)
                        ArrSplitImg(IntInsRecNo) = ArrSplitImg(IntInsRecNo - 1)
                        ' ChrW(27) in DateSaled marks a continuation line, and the amounts are
                        ' zeroed so they appear only on the item's first line.
                        strDateSaledM(IntInsRecNo) = ChrW(27)
                        ArrSplitNum(IntInsRecNo) = IntInsRecNo                              'データセットのRecNoを書く
                        ArrSplit(IntInsRecNo) = 1                                           'データセットのPage-No 初期値1
                        '	クリアするもの
                        dblIkkatsuKazeiMoneyM(IntInsRecNo) = 0
                        dblIkkatsuNebikiM(IntInsRecNo) = 0
                        dblIkkatsuHiKazeiMoneyM(IntInsRecNo) = 0
                        dblIkkatsuKazeiTaxM(IntInsRecNo) = 0

                        dblIkkatsuTaxRitsuM(IntInsRecNo) = 0
                        dblIkkatsuSeikyuMemM(IntInsRecNo) = 0
                    End If
                    '   分割されたおのおの項目をセット
                    arrDbFieldHead(IntInsRecNo) = strAryHINMEI0(cntImage)
                Next

            End If

        Loop

        '最後のヘッダ登録
        If Trim(ArrSplitHead(0) & Space(1)) <> "" Then

            '1行追加
            intSQLRecMax = intSQLRecMax + 1
            ReDim Preserve arrUpdateSQLMain(intSQLRecMax)

            '-----------------------------------------------------
            '1.追加するテーブル名とフィールド名のセット
            '-----------------------------------------------------
            arrUpdateSQLMain(intSQLRecMax) = "INSERT INTO TmpRptHANA4WPMain"
            arrUpdateSQLMain(intSQLRecMax) = arrUpdateSQLMain(intSQLRecMax) & " ("
            For cnt = 0 To intDBFieldMax
                If cnt = intDBFieldMax Then
                    arrUpdateSQLMain(intSQLRecMax) = arrUpdateSQLMain(intSQLRecMax) & arrDbFieldName(cnt) & ") "
                Else
                    arrUpdateSQLMain(intSQLRecMax) = arrUpdateSQLMain(intSQLRecMax) & arrDbFieldName(cnt) & ", "
                End If
            Next

            '-----------------------------------------------------
            '2.追加するデータをセットする(データの型別に)
            '-----------------------------------------------------

            arrUpdateSQLMain(intSQLRecMax) = arrUpdateSQLMain(intSQLRecMax) & "values ("

            For cnt = 0 To intDBFieldMax
                Select Case cnt
                    Case 0, 14, 19, 26, 29, 52, 63 To 66
                        arrUpdateSQLMain(intSQLRecMax) = arrUpdateSQLMain(intSQLRecMax) & ArrSplitHead(cnt) & ", "
                    Case Else
                        If cnt = intDBFieldMax Then
                            arrUpdateSQLMain(intSQLRecMax) = arrUpdateSQLMain(intSQLRecMax) & ArrSplitHead(cnt) & ") "
                        Else
                            arrUpdateSQLMain(intSQLRecMax) = arrUpdateSQLMain(intSQLRecMax) & "'" & P_GetForDbSetString(ArrSplitHead(cnt)) & "', "
                        End If
                End Select
            Next
            ReDim ArrSplitHead(UBound(arrDbFieldName))
        End If

        '   データセット クローズ
        CnRs.Close()
        CmRs.Dispose()
        If IntDataMdbOpen = True Then
            S_JetMdbCloseDataMdbPrtData()
        End If

        ' With no header built the function returns 0, and the work tables are neither opened nor
        ' cleared.
        If intSQLRecMax <> 0 Then

            intSQLRecMax = 0
            ReDim arrIntListPages(intSQLRecMax)
            intListSu = 0
            intSQLRecMax = 0
            intOldOrderNo = 0

            '	OrderNoごとのページ数計算
            For intListPage2 As Integer = 1 To UBound(arrDbSortJun)
                intListSu = intListSu + 1
                If intListSu = 1 Then
                    intOldOrderNo = CInt(arrDbSortJun(intListPage2))
                End If
                If intOldOrderNo <> arrDbSortJun(intListPage2) Or intListPage2 >= UBound(arrDbSortJun) Then
                    intSQLRecMax = intSQLRecMax + 1
                    ReDim Preserve arrIntListPages(intSQLRecMax)
                    ' On a change, the line just read belongs to the next order, so it is removed
                    ' from the finished run's count.
                    If intOldOrderNo <> arrDbSortJun(intListPage2) Then
                        intListSu = intListSu - 1
                    End If
                    arrIntListPages(intSQLRecMax) = P_GetNumRoundUp(intListSu.ToString, intInputRecordMaxYoko2)
                    intOldOrderNo = CInt(arrDbSortJun(intListPage2))
                    intListSu = 1
                    If intListPage2 >= UBound(arrDbSortJun) Then
                        intSQLRecMax = intSQLRecMax + 1
                        ReDim Preserve arrIntListPages(intSQLRecMax)
                        arrIntListPages(intSQLRecMax) = P_GetNumRoundUp(intListSu.ToString, intInputRecordMaxYoko2)

                    End If
                End If
            Next


            ' The temp database is opened only if not already open; on failure the message is
            ' shown, ComFrmGetStringWIdth is closed and 0 is returned.
            If PubBlnOpenModeTemp1 = False Then
                IntTmpMdb1Open = True
                If P_JetMdbOpenTempMdb1() = False Then
                    Call S_MsgBox("データベースオープンエラー TEMP1" & vbCrLf & PubStrTmpFullName1, "S", 1)
                    ComFrmGetStringWIdth.Close()
                    Exit Function
                End If
            End If

            '   Tempデータテーブルクリア
            If P_JetTempMdb1TableDelete("TmpRptHANA4WPMain") = False Then
                Call S_MsgBox("TmpRptHANA4WPMain DELETE 失敗 処理を中止します。", "S", 1)
            ElseIf P_JetTempMdb1TableDelete("TmpRptHANA4WPSub") = False Then
                Call S_MsgBox("TmpRptHANA4WPSub DELETE 失敗 処理を中止します。", "S", 1)
            Else
                '-----------------------------------------------------
                '1.追加するテーブル名とフィールド名のセット
                '-----------------------------------------------------
                StrInto1 = "INSERT INTO TmpRptHANA4WPSub"
                StrInto1 = StrInto1 & " ("

                StrInto1 = StrInto1 & "OrderNo, "
                StrInto1 = StrInto1 & "BlcNo, "
                StrInto1 = StrInto1 & "BlcNoSub, "
                StrInto1 = StrInto1 & "MfShohinIdKey, "
                StrInto1 = StrInto1 & "Grp1, "
                StrInto1 = StrInto1 & "Grp2, "
                StrInto1 = StrInto1 & "Grp3, "
                StrInto1 = StrInto1 & "Grp4, "
                StrInto1 = StrInto1 & "HINMEI, "
                StrInto1 = StrInto1 & "PRICE, "
                StrInto1 = StrInto1 & "Suryo, "
                StrInto1 = StrInto1 & "Unit, "
                StrInto1 = StrInto1 & "BuhinMoney, "
                StrInto1 = StrInto1 & "GijutsuMoney, "
                StrInto1 = StrInto1 & "ShohiyoMoney, "
                StrInto1 = StrInto1 & "Tax, "

                StrInto1 = StrInto1 & "Pages, "
                StrInto1 = StrInto1 & "MaxPages, "

                StrInto1 = StrInto1 & "IkkatsuKazeiMoney, "
                StrInto1 = StrInto1 & "IkkatsuNebiki, "
                StrInto1 = StrInto1 & "IkkatsuHiKazeiMoney, "
                StrInto1 = StrInto1 & "IkkatsuKazeiTax, "
                StrInto1 = StrInto1 & "IkkatsuTaxKbn, "
                StrInto1 = StrInto1 & "IkkatsuTaxRitsu, "
                StrInto1 = StrInto1 & "IkkatsuSeikyuMem, "
                StrInto1 = StrInto1 & "IkkatsuNyukinMem, "
                StrInto1 = StrInto1 & "DateSaled) "

                StrInto1 = StrInto1 & "values ("

                ' intListPage is the page within the current order, intListSu the row within that
                ' page, and intSQLRecMax the index of the current order in arrIntListPages,
                ' starting at 1.
                intSQLRecNo = 0
                ReDim arrUpdateSQL(intSQLRecNo)
                intYokoListPageCnt = 0
                intListPage = 1
                intListSu = 0
                intSQLRecMax = 1
                intOldOrderNo = 0

                For intListPage2 As Integer = 1 To UBound(arrDbSortJun)
                    intSQLRecNo = intSQLRecNo + 1
                    ReDim Preserve arrUpdateSQL(intSQLRecNo)
                    intYokoListPageCnt = intYokoListPageCnt + 1
                    If intYokoListPageCnt = 1 Then
                        intOldOrderNo = CInt(arrDbSortJun(intListPage2))
                    End If

                    If intOldOrderNo = CDbl(arrDbSortJun(intListPage2)) Then
                        intListSu = intListSu + 1
                        If intListSu > intInputRecordMaxYoko2 Then
                            intListPage = intListPage + 1
                            intListSu = 1
                            If intListPage = 2 Then
                                intInputRecordMaxYoko2 = intInputRecordMaxYoko3
                            End If
                        End If
                    Else
                        '	ページの残り行を空行で埋める
                        If intListSu < intInputRecordMaxYoko2 Then
                            For intAddCnt As Integer = intListSu + 1 To intInputRecordMaxYoko2
                                intListSu = intListSu + 1
                                arrUpdateSQL(intSQLRecNo) = P_SetMemberDataDefault(intOldOrderNo.ToString, ((intListPage - 1) * intInputRecordMaxYoko2 + intListSu).ToString, "0", intListPage, arrIntListPages(intSQLRecMax))
                                '	1行追加
                                intSQLRecNo = intSQLRecNo + 1
                                ReDim Preserve arrUpdateSQL(intSQLRecNo)
                            Next

                        End If
                        ' The new order restarts at page 1, row 1 with the first-page capacity,
                        ' and moves to its own page count.
                        intListPage = 1
                        intListSu = 1
                        intOldOrderNo = CInt(arrDbSortJun(intListPage2))
                        intSQLRecMax = intSQLRecMax + 1
                        intInputRecordMaxYoko2 = intInputRecordMaxYoko
                    End If

                    '-----------------------------------------------------
                    '2.追加するデータをセットする(データの型別に)
                    '-----------------------------------------------------
                    arrUpdateSQL(intSQLRecNo) = ""
                    arrUpdateSQL(intSQLRecNo) = arrUpdateSQL(intSQLRecNo) & arrDbSortJun(intListPage2) & ", "
                    arrUpdateSQL(intSQLRecNo) = arrUpdateSQL(intSQLRecNo) & intListSu + ((intListPage - 1) * intInputRecordMaxYoko2) & ", "
                    arrUpdateSQL(intSQLRecNo) = arrUpdateSQL(intSQLRecNo) & ArrSplit(intListPage2) & ", "

                    arrUpdateSQL(intSQLRecNo) = arrUpdateSQL(intSQLRecNo) & ArrSplitImg(intListPage2) & ", "
                    arrUpdateSQL(intSQLRecNo) = arrUpdateSQL(intSQLRecNo) & "'" & Replace(arrGrp1(intListPage2), "'", "''") & "', "
                    arrUpdateSQL(intSQLRecNo) = arrUpdateSQL(intSQLRecNo) & "'" & Replace(arrGrp2(intListPage2), "'", "''") & "', "
                    arrUpdateSQL(intSQLRecNo) = arrUpdateSQL(intSQLRecNo) & "'" & Replace(arrGrp3(intListPage2), "'", "''") & "', "
                    arrUpdateSQL(intSQLRecNo) = arrUpdateSQL(intSQLRecNo) & "'" & Replace(arrGrp4(intListPage2), "'", "''") & "', "
                    ' HINMEI holds the wrapped line, with its two-space indent for continuations,
                    ' passed through P_GetForDbSetString; other text fields only have quotes
                    ' doubled.
                    arrUpdateSQL(intSQLRecNo) = arrUpdateSQL(intSQLRecNo) & "'" & P_GetForDbSetString(arrDbFieldHead(intListPage2)) & "', "
                    arrUpdateSQL(intSQLRecNo) = arrUpdateSQL(intSQLRecNo) & "'" & Replace(arrPRICE(intListPage2), "'", "''") & "', "
                    arrUpdateSQL(intSQLRecNo) = arrUpdateSQL(intSQLRecNo) & "'" & Replace(arrSuryo(intListPage2), "'", "''") & "', "
                    arrUpdateSQL(intSQLRecNo) = arrUpdateSQL(intSQLRecNo) & "'" & Replace(arrUnit(intListPage2), "'", "''") & "', "

                    arrUpdateSQL(intSQLRecNo) = arrUpdateSQL(intSQLRecNo) & "'" & Replace(arrBuhinMoney(intListPage2), "'", "''") & "', "
                    arrUpdateSQL(intSQLRecNo) = arrUpdateSQL(intSQLRecNo) & "'" & Replace(arrGijutsuMoney(intListPage2), "'", "''") & "', "
                    arrUpdateSQL(intSQLRecNo) = arrUpdateSQL(intSQLRecNo) & "'" & Replace(arrShohiyoMoney(intListPage2), "'", "''") & "', "
                    arrUpdateSQL(intSQLRecNo) = arrUpdateSQL(intSQLRecNo) & "'" & Replace(arrTax(intListPage2), "'", "''") & "', "

                    ' Pages is this line's page and MaxPages the order's page count from the first
                    ' pass.
                    arrUpdateSQL(intSQLRecNo) = arrUpdateSQL(intSQLRecNo) & intListPage & ", "
                    arrUpdateSQL(intSQLRecNo) = arrUpdateSQL(intSQLRecNo) & arrIntListPages(intSQLRecMax) & ", "

                    ' Amounts are written as unquoted numbers using their default string
                    ' conversion.
                    arrUpdateSQL(intSQLRecNo) = arrUpdateSQL(intSQLRecNo) & "" & dblIkkatsuKazeiMoneyM(intListPage2) & ", "
                    arrUpdateSQL(intSQLRecNo) = arrUpdateSQL(intSQLRecNo) & "" & dblIkkatsuNebikiM(intListPage2) & ", "
                    arrUpdateSQL(intSQLRecNo) = arrUpdateSQL(intSQLRecNo) & "" & dblIkkatsuHiKazeiMoneyM(intListPage2) & ", "
                    arrUpdateSQL(intSQLRecNo) = arrUpdateSQL(intSQLRecNo) & "" & dblIkkatsuKazeiTaxM(intListPage2) & ", "

                    arrUpdateSQL(intSQLRecNo) = arrUpdateSQL(intSQLRecNo) & "'" & Replace(strIkkatsuTaxKbnM(intListPage2), "'", "''") & "', "
                    arrUpdateSQL(intSQLRecNo) = arrUpdateSQL(intSQLRecNo) & "" & dblIkkatsuTaxRitsuM(intListPage2) & ", "
                    arrUpdateSQL(intSQLRecNo) = arrUpdateSQL(intSQLRecNo) & "" & dblIkkatsuSeikyuMemM(intListPage2) & ", "
                    arrUpdateSQL(intSQLRecNo) = arrUpdateSQL(intSQLRecNo) & "" & dblIkkatsuNyukinMemM(intListPage2) & ", "
                    ' DateSaled closes the value list; continuation lines carry the ChrW(27)
                    ' marker set during wrapping.
                    arrUpdateSQL(intSQLRecNo) = arrUpdateSQL(intSQLRecNo) & "'" & Replace(strDateSaledM(intListPage2), "'", "''") & "') "

                Next

                '	最終ページの残り行を空行で埋める
                If intListSu < intInputRecordMaxYoko2 Then
                    For intAddCnt As Integer = intListSu + 1 To intInputRecordMaxYoko2
                        intSQLRecNo = intSQLRecNo + 1
                        ReDim Preserve arrUpdateSQL(intSQLRecNo)
                        intListSu = intListSu + 1

                        arrUpdateSQL(intSQLRecNo) = P_SetMemberDataDefault(intOldOrderNo.ToString, ((intListPage - 1) * intInputRecordMaxYoko2 + intListSu).ToString, "0", intListPage, arrIntListPages(intSQLRecMax))
                    Next
                End If

                'トラン開始
                myTrans = PubCnectTemp1.BeginTransaction(IsolationLevel.ReadCommitted)

                intErrCnt = 0
                intInsCnt = 0

                'ヘッダ部のDB書込み処理
                For intIndex As Integer = 1 To UBound(arrUpdateSQLMain)
                    If Trim(arrUpdateSQLMain(intIndex) & Space(1)) <> "" Then
                        '   Insert SQL実行
                        obc = New System.Data.OleDb.OleDbCommand(arrUpdateSQLMain(intIndex), PubCnectTemp1)
                        obc.Transaction = myTrans
                        Try
                            obc.ExecuteNonQuery()
                            intInsCnt = intInsCnt + 1
                        Catch ex As Exception
                            intErrCnt = intErrCnt + 1
                            Exit For
                        Finally
                            obc.Dispose()
                        End Try
                    End If
                Next

                'データ部(SQL文のセットされた部分)のDB書込み処理
                If intErrCnt = 0 Then
                    For intIndex As Integer = 1 To UBound(arrUpdateSQL)
                        If Trim(arrUpdateSQL(intIndex) & Space(1)) <> "" Then
                            '   Insert SQL実行
                            obcMain = New System.Data.OleDb.OleDbCommand(StrInto1 & arrUpdateSQL(intIndex), PubCnectTemp1)
                            obcMain.Transaction = myTrans
                            Try
                                obcMain.ExecuteNonQuery()
                                intInsCnt = intInsCnt + 1
                            Catch ex As Exception
                                intErrCnt = intErrCnt + 1
                                Exit For
                            Finally
                                obcMain.Dispose()
                            End Try
                        End If
                    Next
                End If


                ' Any failed insert rolls back all inserts made under this transaction, and the
                ' function then returns 0.
                If intErrCnt > 0 Then
                    'ロールバック
                    myTrans.Rollback()
                Else
                    If intInsCnt > 0 Then
                        'コミット
                        myTrans.Commit()

                        '	ヘッダの登録数を関数戻り値にセット
                        P_MakeTmpRptHHK_IkkatusRePrint = UBound(arrUpdateSQLMain)
                    End If
                End If

            End If

            ' The temp database is closed only when this function opened it.
            If IntTmpMdb1Open = True Then
                S_JetMdbCloseTempMdb1()
            End If

        End If

    End Function

End Module
