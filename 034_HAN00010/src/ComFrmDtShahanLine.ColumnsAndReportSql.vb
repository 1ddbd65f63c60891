' Exports car-sale order records to a tab-separated text file and builds the query text for the
' car sales detail report. It also declares two enumerations of sequential ordinals.
' xP_PutTextData asks the user for a destination, runs the SQL held in ObjNowSqlString over the
' shared connection PubCnDat, and writes one header line followed by one line per record.
' S_MakeSqlForRptDtShahanLine joins the order table with its sale car, notes, stock car, staff
' view and accessory tables, then appends the filter in ObjStrWhere and a sort chosen by code. It
' leaves the finished text in PubStrCtrl002 rather than returning it, so both methods rely on
' form-level or shared strings being set before they run.
Partial Public Class ComFrmDtShahanLine
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The constructor must call InitializeComponent itself before anything touches the form's
    ''' controls, such as SaveFileDialog1, or those controls stay Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    '----------------------------------------------------------------------
    '   概要 : 伝票Noのオブジェクト一覧
    '----------------------------------------------------------------------
    Enum ObjSpd
        ''' <summary>
        ''' Only this member is given a value, and each later one is one more than the previous. So
        ''' OrderNo is 1, DateKapuNyukin is 14 and END_COL is 15. Inserting a member shifts the
        ''' value of every member after it.
        ''' </summary>
        Sel_Btn = 0

        OrderNo
        ShadaiBango
        TorokuNo
        NameOfCar
        CustomerName
        TotalMoney
        DayEstimate
        DayOrder
        DayCreate
        ShitadoriCarName
        DateNyukinComplete
        DateGenkinNyukin
        DateShitadoriHikitori
        DateKapuNyukin
        END_COL
    End Enum

    Enum ObjSpdTradeIn

        ''' <summary>
        ''' Numbering again starts at 0 here, so DayCreate is 10 in this enumeration but 9 in
        ''' ObjSpd. Same-named members are not interchangeable between the two.
        ''' </summary>
        Sel_Btn = 0

        OrderNo
        ShitadoriShadaiBango
        ShitadoriCarName
        ShitadoriNumPlate
        CustomerName
        ShitadoriShoyushaNm
        ShitadoriShiyoshaNm
        DateOrder
        DateEstimate
        DayCreate
        ''' <summary>
        ''' LastColumn is 11, which equals the number of members declared before it.
        ''' </summary>
        LastColumn

    End Enum

    '----------------------------------------------------------------------------
    '　機能：規定のサイズにて、テキストデータファイルに書き出し
    '　引数：Non
    '　戻値：True: 書込成功, False: 書込失敗
    '　備考：
    '----------------------------------------------------------------------------
    Private Function xP_PutTextData() As Boolean
        Dim ObjSqlCommand As OleDb.OleDbCommand
        Dim ObjResult As DialogResult
        Dim ObjSqlWriter As OleDb.OleDbDataReader
        Dim IntListView As Integer
        Dim SaveFileName As String
        Dim ArrList() As String
        Dim StrWrtData As String
        Dim ObjStreamWriter As System.IO.StreamWriter
        Dim ii As Integer

        ' The function starts as False, so every early Exit Function and the Catch path report
        ' failure; only a completed write sets True.
        xP_PutTextData = False

        With SaveFileDialog1
            .Title = "出力先･出力ファイル名を指定して下さい。"
            .CheckPathExists = True
            .CheckFileExists = False
            .Filter = "csv files (*.csv)|*.csv|All files (*.*)|*.*"
            ' The suggested name is "SD" followed by whatever P_GetDayOfNow returns for its
            ' argument, plus ".csv".
            .FileName = "SD" & P_GetDayOfNow(120) & ".csv"
            ' Personal resolves to the user's Documents folder. RestoreDirectory puts the
            ' process's current directory back after the dialog closes.
            .InitialDirectory = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal)
            .FilterIndex = 1
            .RestoreDirectory = True

            ObjResult = .ShowDialog()
            If ObjResult = Windows.Forms.DialogResult.OK Then
                SaveFileName = .FileName
            Else
                ' Cancelling the dialog shows a notice and returns False without touching the
                ' database or any file.
                S_MsgBox("中止しました。", "I", 1)
                Exit Function
            End If
        End With


        '拡張子チェック　.csvファイル
        If StrConv(P_GetFileExtMark(SaveFileName), VbStrConv.Uppercase) <> "CSV" Then
            ' The check is case-insensitive, so "Data.CSV" is kept as is, while "list.txt" becomes
            ' "list.txt.csv".
            SaveFileName = SaveFileName & ".csv"
        End If

        '上書きになる場合は、チェクマーク付き
        If Microsoft.VisualBasic.Dir(SaveFileName) <> "" Then
            ' Dir returns a non-empty name when the file already exists, and the export continues
            ' only if the user confirms the overwrite.
            If P_MsgYorN(SaveFileName & vbCrLf & "は既に存在しています。" & vbCrLf & _
                         "既存ファイルは新しいデータで上書き削除されますが、" & vbCrLf & _
                         "よろしいですか？", 1, 1) = False Then
                S_MsgBox("中止しました。", "I", 1)
                Exit Function
            End If
        End If

        'ワーク作成
        ObjSqlCommand = New OleDb.OleDbCommand(ObjNowSqlString, PubCnDat)
        ObjSqlWriter = ObjSqlCommand.ExecuteReader()

        '変換の際に utf-16 を指定する
        ObjStreamWriter = New System.IO.StreamWriter(SaveFileName, False, System.Text.Encoding.GetEncoding("unicode"))

        ' IntListView counts the records read. It drives the header-on-first-row test and the
        ' count shown in the final message.
        IntListView = 0
        Try
            'データセット内をすべて表示
            While (ObjSqlWriter.Read())
                IntListView = IntListView + 1

                '初回ヘッダ書き込み
                If IntListView = 1 Then
                    StrWrtData = ""

                    ' These 42 labels line up one-to-one with the 42 fields appended for each
                    ' record below. Adding or removing a column means editing both lists at the
                    ' same position.
                    ArrList = "注文番号,見積日付,注文日付,申込金入金日付,顧客番号,顧客名,消費税課税率,税区分,端数処理,新中区分,車名,車種,車両本体価格,本体値引,車両本体課税対象額,付属品額,特別仕様額,予備2,予備2金額,諸費用課税合計,諸費用非課税合計,諸費用合計,税抜合計金額,車両本体消費税,付属品消費税,特別仕様消費税,予備2消費税,諸費用課税消費税,消費税計,税込合計金額,現金,申込金,下取車価格,頭金合計,割賦元金,支払金合計,下取車査定額,下取車残債額,課税事業者区分,下取車消費税,割賦手数料,備考".Split(",")

                    For ii = 0 To UBound(ArrList)
                        ' The first label gets no leading tab; every later one is preceded by
                        ' vbTab, so a line of n fields has n-1 tabs.
                        If StrWrtData = "" Then
                            StrWrtData = P_GetForCsvSetStringTabSeparate(ArrList(ii) & "")
                        Else
                            StrWrtData = StrWrtData & vbTab & P_GetForCsvSetStringTabSeparate(ArrList(ii) & "")
                        End If
                    Next

                    'ファイル書き込み
                    ObjStreamWriter.WriteLine(StrWrtData)

                End If

                StrWrtData = ""

                ' For a NULL column, DBNull.ToString gives an empty string, so the field is
                ' written empty and the tab positions stay aligned.
                StrWrtData = StrWrtData & P_GetForCsvSetStringTabSeparate(ObjSqlWriter.Item("OrderNo").ToString() & "")
                StrWrtData = StrWrtData & vbTab & P_GetForCsvSetStringTabSeparate(ObjSqlWriter.Item("DateEstimate").ToString() & "")
                StrWrtData = StrWrtData & vbTab & P_GetForCsvSetStringTabSeparate(ObjSqlWriter.Item("DateOrder").ToString() & "")
                StrWrtData = StrWrtData & vbTab & P_GetForCsvSetStringTabSeparate(ObjSqlWriter.Item("DatePayMoshikomi").ToString() & "")
                StrWrtData = StrWrtData & vbTab & P_GetForCsvSetStringTabSeparate(ObjSqlWriter.Item("CustomerCd").ToString() & "")

                ' When PubBlnDemo is True, the customer name, car name and car kind are replaced
                ' by fixed placeholder texts, while every amount is still exported.
                If PubBlnDemo = False Then
                    StrWrtData = StrWrtData & vbTab & P_GetForCsvSetStringTabSeparate(ObjSqlWriter.Item("CutomerName").ToString() & "")
                Else
                    StrWrtData = StrWrtData & vbTab & P_GetForCsvSetStringTabSeparate("評価版です。")
                End If

                '消費税課税率
                StrWrtData = StrWrtData & vbTab & P_GetForCsvSetStringTabSeparate(ObjSqlWriter.Item("TaxRitsuAll").ToString() & "")

                '税区分
                If ObjSqlWriter.Item("TaxHoho").ToString() = "0" Then
                    StrWrtData = StrWrtData & vbTab & "外税"
                Else
                    StrWrtData = StrWrtData & vbTab & "内税"
                End If

                '端数処理
                If ObjSqlWriter.Item("TaxHasuShori").ToString() = "0" Then
                    StrWrtData = StrWrtData & vbTab & "切捨て"
                ElseIf ObjSqlWriter.Item("TaxHasuShori").ToString() = "1" Then
                    StrWrtData = StrWrtData & vbTab & "四捨五入"
                Else
                    StrWrtData = StrWrtData & vbTab & "切り上げ"
                End If

                ' Only "1" is written as 新車; every other value, including NULL, is written as 中古車.
                If ObjSqlWriter.Item("ShinChuKbn").ToString() = "1" Then
                    StrWrtData = StrWrtData & vbTab & "新車"
                Else
                    StrWrtData = StrWrtData & vbTab & "中古車"
                End If

                If PubBlnDemo = False Then
                    StrWrtData = StrWrtData & vbTab & P_GetForCsvSetStringTabSeparate(ObjSqlWriter.Item("CarName").ToString() & "")
                Else
                    StrWrtData = StrWrtData & vbTab & P_GetForCsvSetStringTabSeparate("評価版 車名")
                End If

                If PubBlnDemo = False Then
                    StrWrtData = StrWrtData & vbTab & P_GetForCsvSetStringTabSeparate(ObjSqlWriter.Item("CarKindNm").ToString() & "")
                Else
                    StrWrtData = StrWrtData & vbTab & P_GetForCsvSetStringTabSeparate("評価版 車種")
                End If

                ' Amounts are written as the text form of the column value, with no number
                ' formatting, so NULL amounts produce empty fields.
                StrWrtData = StrWrtData & vbTab & P_GetForCsvSetStringTabSeparate(ObjSqlWriter.Item("SharyoHontaiKin").ToString() & "")
                StrWrtData = StrWrtData & vbTab & P_GetForCsvSetStringTabSeparate(ObjSqlWriter.Item("Yobi1Kin").ToString() & "")
                StrWrtData = StrWrtData & vbTab & P_GetForCsvSetStringTabSeparate(ObjSqlWriter.Item("SahryoHontaiKazeiTaishoKin").ToString() & "")
                StrWrtData = StrWrtData & vbTab & P_GetForCsvSetStringTabSeparate(ObjSqlWriter.Item("FuzokuhinKin").ToString() & "")
                StrWrtData = StrWrtData & vbTab & P_GetForCsvSetStringTabSeparate(ObjSqlWriter.Item("TokubetsuKin").ToString() & "")
                StrWrtData = StrWrtData & vbTab & P_GetForCsvSetStringTabSeparate(ObjSqlWriter.Item("Yobi2Name").ToString() & "")
                StrWrtData = StrWrtData & vbTab & P_GetForCsvSetStringTabSeparate(ObjSqlWriter.Item("Yobi2Kin").ToString() & "")
                StrWrtData = StrWrtData & vbTab & P_GetForCsvSetStringTabSeparate(ObjSqlWriter.Item("ShohiyoKazeiTotalKin").ToString() & "")
                StrWrtData = StrWrtData & vbTab & P_GetForCsvSetStringTabSeparate(ObjSqlWriter.Item("ShohiyoHiKazeiTotalKin").ToString() & "")
                StrWrtData = StrWrtData & vbTab & P_GetForCsvSetStringTabSeparate(ObjSqlWriter.Item("ShohiyouTotalKin").ToString() & "")
                StrWrtData = StrWrtData & vbTab & P_GetForCsvSetStringTabSeparate(ObjSqlWriter.Item("All_TotalKin").ToString() & "")
                StrWrtData = StrWrtData & vbTab & P_GetForCsvSetStringTabSeparate(ObjSqlWriter.Item("SharyoHontaiTaxKin").ToString() & "")
                StrWrtData = StrWrtData & vbTab & P_GetForCsvSetStringTabSeparate(ObjSqlWriter.Item("FuzokuhinTaxKin").ToString() & "")
                StrWrtData = StrWrtData & vbTab & P_GetForCsvSetStringTabSeparate(ObjSqlWriter.Item("TokubetsuTaxKin").ToString() & "")
                StrWrtData = StrWrtData & vbTab & P_GetForCsvSetStringTabSeparate(ObjSqlWriter.Item("Yobi2TaxKin").ToString() & "")
                StrWrtData = StrWrtData & vbTab & P_GetForCsvSetStringTabSeparate(ObjSqlWriter.Item("ShohiyoKazeiTaxKin").ToString() & "")
                StrWrtData = StrWrtData & vbTab & P_GetForCsvSetStringTabSeparate(ObjSqlWriter.Item("TaxTotalKin").ToString() & "")

                '税込(消費税額の合計+税抜金額)
                If IsNumeric(ObjSqlWriter.Item("TaxTotalKin").ToString() & "") And IsNumeric(ObjSqlWriter.Item("All_TotalKin").ToString() & "") Then
                    StrWrtData = StrWrtData & vbTab & CStr(CDbl(ObjSqlWriter.Item("TaxTotalKin").ToString()) + CDbl(ObjSqlWriter.Item("All_TotalKin").ToString()))
                Else
                    ' When either part is not numeric, an empty field is still emitted so that the
                    ' later columns keep their positions.
                    StrWrtData = StrWrtData & vbTab
                End If

                StrWrtData = StrWrtData & vbTab & P_GetForCsvSetStringTabSeparate(ObjSqlWriter.Item("PayGenKin").ToString() & "")
                StrWrtData = StrWrtData & vbTab & P_GetForCsvSetStringTabSeparate(ObjSqlWriter.Item("PayMoshikomiKin").ToString() & "")
                StrWrtData = StrWrtData & vbTab & P_GetForCsvSetStringTabSeparate(ObjSqlWriter.Item("ShitadoriKakaku").ToString() & "")
                StrWrtData = StrWrtData & vbTab & P_GetForCsvSetStringTabSeparate(ObjSqlWriter.Item("PayAtamaKinTotal").ToString() & "")
                StrWrtData = StrWrtData & vbTab & P_GetForCsvSetStringTabSeparate(ObjSqlWriter.Item("PayKappuMotoKin").ToString() & "")
                StrWrtData = StrWrtData & vbTab & P_GetForCsvSetStringTabSeparate(ObjSqlWriter.Item("PayAllKin").ToString() & "")

                '下取車
                StrWrtData = StrWrtData & vbTab & P_GetForCsvSetStringTabSeparate(ObjSqlWriter.Item("ShitadoriSateiKin").ToString() & "")
                StrWrtData = StrWrtData & vbTab & P_GetForCsvSetStringTabSeparate(ObjSqlWriter.Item("ShitadoriZansaiKin").ToString() & "")

                '課税事業者区分
                If ObjSqlWriter.Item("KazeiJigyoshaKbn").ToString() = "1" Then
                    StrWrtData = StrWrtData & vbTab & "課税事業者"
                Else
                    StrWrtData = StrWrtData & vbTab & "非課税"
                End If

                StrWrtData = StrWrtData & vbTab & P_GetForCsvSetStringTabSeparate(ObjSqlWriter.Item("KazeiJigyoshaShitadorishaTaxKin").ToString() & "")
                StrWrtData = StrWrtData & vbTab & P_GetForCsvSetStringTabSeparate(ObjSqlWriter.Item("KappuTesuryoKin").ToString() & "")
                StrWrtData = StrWrtData & vbTab & P_GetForCsvSetStringTabSeparate(ObjSqlWriter.Item("Notes").ToString() & "")

                'ファイル書き込み
                ObjStreamWriter.WriteLine(StrWrtData)
            End While
            ' Closing the writer flushes its buffer to disk. The reader is then closed and the
            ' command disposed on the success path.
            ObjStreamWriter.Close()
            ObjStreamWriter.Dispose()

            ObjSqlWriter.Close()
            ObjSqlCommand.Dispose()

            ' The message reports the number of data records, not counting the header, along with
            ' the final path, including any appended ".csv".
            S_MsgBox(IntListView & " 件" & vbCrLf & SaveFileName & " に出力しました。", "I", 1)
            xP_PutTextData = True
        Catch Exc As Exception
            ' On any error during reading or writing, the error is logged, the reader and command
            ' are released, and the function returns False. Records already written stay in the
            ' file once the writer is closed.
            S_DebugPrintCommon(Exc.Message.ToString & " xP_PutTextData ERR")
            ObjSqlWriter.Close()
            ObjSqlCommand.Dispose()
            ' Closing the writer is wrapped separately so that a failure while flushing cannot
            ' escape the Catch block.
            Try
                ObjStreamWriter.Close()
            Catch
            End Try
        End Try

    End Function

    '----------------------------------------------------------------------------
    '　機能：車販明細表を作成する為にSQLを整理する
    '　引数：InIntSortType (並び順区分)
    '　戻値：Nothing
    '----------------------------------------------------------------------------
    Private Sub S_MakeSqlForRptDtShahanLine(ByVal InIntSortType As Integer)

        Dim StrSelect As String
        Dim StrFrom As String
        Dim StrOrder As String

        ' The column list is assembled piece by piece. Each fragment ends with ", " except the
        ' last, which ends with a space before the FROM clause.
        StrSelect = "SELECT "

        StrSelect = StrSelect & "TblDtShahanMain.OrderNo, "          '//注文番号
        StrSelect = StrSelect & "TblDtShahanMain.DateEstimate, "
        StrSelect = StrSelect & "TblDtShahanMain.DateOrder, "
        StrSelect = StrSelect & "TblDtShahanMain.DatePayMoshikomi,  "  '// 申込金入金日付
        StrSelect = StrSelect & "TblDtShahanMain.CustomerCd, "     '//得意先コード
        StrSelect = StrSelect & "TblDtShahanMain.CutomerName, "
        StrSelect = StrSelect & "TblDtShahanMain.TaxRitsuAll, "
        StrSelect = StrSelect & "TblDtShahanMain.TaxHoho, "
        StrSelect = StrSelect & "TblDtShahanMain.TaxHasuShori, "
        StrSelect = StrSelect & "TblDtShahanSubSaleCar.ShinChuKbn, "          '//販売車両の新中区分
        StrSelect = StrSelect & "TblDtShahanSubSaleCar.CarName, "
        StrSelect = StrSelect & "TblDtShahanSubSaleCar.CarKindNm, "
        StrSelect = StrSelect & "TblDtShahanSubSaleCar.ShadaiBango, "
        StrSelect = StrSelect & "TblDtShahanMain.SharyoHontaiKin,  "   '車両本体価格		int		車両本体の金額
        StrSelect = StrSelect & "TblDtShahanMain.Yobi1Kin,  "          '予備1金額		int		Null
        StrSelect = StrSelect & "TblDtShahanMain.SahryoHontaiKazeiTaishoKin, " '車両本体課税対象額		int		Null or "車両本体価格 ー 車両本体値引きの額"の金額 ※商談の車両本体の値引金額抽出値
        StrSelect = StrSelect & "TblDtShahanMain.FuzokuhinKin,  "      '付属品額		int		Null or "商談車両の付属品の額"の金額 ※商談画面のおのおのの付属品金額を合計する
        StrSelect = StrSelect & "TblDtShahanMain.TokubetsuKin, "       '特別仕様額		int		Null or "商談車両の特別仕様の額"の金額 ※商談画面のおのおのの特別仕様金額を合計する
        StrSelect = StrSelect & "TblDtShahanMain.Yobi2Name, "          '予備2名称		char(30)		Null
        StrSelect = StrSelect & "TblDtShahanMain.Yobi2Kin, "           '予備2金額		int		Null
        StrSelect = StrSelect & "TblDtShahanMain.ShohiyoKazeiTotalKin, " '諸費用(課税)合計		int		Null or "商談諸費用(課税)"の金額を合計する ※商談の自動車重量税～諸費用(課税)ヨビまでの金額ｶﾗ集計
        StrSelect = StrSelect & "TblDtShahanMain.ShohiyoHiKazeiTotalKin, " '諸費用(非課税)合計		int		Null or "商談諸費用(非課税)"の金額を合計する ※商談の自動車重量税～諸費用(非課税)ヨビまでの金額ｶﾗ集計
        StrSelect = StrSelect & "TblDtShahanMain.ShohiyouTotalKin,  "      '諸費用合計		int		Null 　（諸費用(課税)合計+諸費用(非課税)合計)
        StrSelect = StrSelect & "TblDtShahanMain.All_TotalKin, "       '税抜金額		int		Null or 車両本体価格+諸費用(課税)金額合計+諸費用(非課税)金額合計 ※実質「Sum(TblDtShahanMain.SharyoHontaiKin:TblDtShahanMain.ShohiyoHiKazeiTotalKin)」例）@価格＋一部項目の合計
        StrSelect = StrSelect & "TblDtShahanMain.SharyoHontaiTaxKin,  "    '車両本体消費税額		int		Null or "車両本体価格 -  車両本体値引金額"の値を消費税計算する電卓にかけた計算結果
        StrSelect = StrSelect & "TblDtShahanMain.FuzokuhinTaxKin, "    '付属品消費税額		int		Null or "商談付属品金額"の消費税計算
        StrSelect = StrSelect & "TblDtShahanMain.TokubetsuTaxKin,  "       '特別仕様消費税		int		Null or "商談特別仕様金額"の消費税計算
        StrSelect = StrSelect & "TblDtShahanMain.Yobi2TaxKin, "        '予備2消費税額		int		Null
        StrSelect = StrSelect & "TblDtShahanMain.ShohiyoKazeiTaxKin,  "    '諸費用(課税)消費税額		int		Null or "商談諸費用(課税)"金額の消費税計算
        StrSelect = StrSelect & "TblDtShahanMain.TaxTotalKin,  "           '消費税額の合計		int		Null or 車両本体･付属品･特別仕様･諸費用(課税)の消費税額の合計値
        StrSelect = StrSelect & "TblDtShahanMain.PayGenKin, "          '現金		int		Null or 商談の承り台帳の現金金額
        StrSelect = StrSelect & "TblDtShahanMain.PayMoshikomiKin, "    '申込金		int		Null or 商談の承り台帳の申込金金額
        StrSelect = StrSelect & "TblDtShahanMain.ShitadoriKakaku, "    '下取車価格		int		Null or 商談の承り台帳の下取車額
        StrSelect = StrSelect & "TblDtShahanMain.PayAtamaKinTotal,  "      '頭金合計		int		Null or 現金+申込金+下取車価格の額を計算する
        StrSelect = StrSelect & "TblDtShahanMain.PayKappuMotoKin, "    '割賦元金		int		Null
        StrSelect = StrSelect & "TblDtShahanMain.PayAllKin, "          '支払金合計		int		Null or 「頭金額合計」+「割賦元金額」を計算する
        StrSelect = StrSelect & "TblDtShahanMain.ShitadoriSateiKin, "                                       '下取車査定額
        StrSelect = StrSelect & "TblDtShahanMain.ShitadoriZansaiKin, "
        StrSelect = StrSelect & "TblDtShahanMain.KazeiJigyoshaKbn,  "       '課税事業者区分
        StrSelect = StrSelect & "TblDtShahanMain.KazeiJigyoshaShitadorishaTaxKin, "
        StrSelect = StrSelect & "TblDtShahanMain.KappuTesuryoKin, "
        StrSelect = StrSelect & "TblDtShahanMain.StaffName, "
        ' The staff code is prefixed with "000" as text, so a code of 12 becomes "00012" and a
        ' NULL code becomes "000". The & '' turns NULL into an empty string before TRIM.
        StrSelect = StrSelect & "'000' & TRIM(TblDtShahanMain.StaffCd & '') as StaffCd, "
        StrSelect = StrSelect & "TblDtShahanSubNotes.Notes, "
        StrSelect = StrSelect & "TblDtShahanSubSaleCar.ShireSharyoKey, "
        StrSelect = StrSelect & "TblDtZaikoCarNew.ShirePrice, "
        StrSelect = StrSelect & "TblDtZaikoCarNew.ShireTaxRitsu, "
        StrSelect = StrSelect & "TblDtZaikoCarNew.ShireTax, "
        StrSelect = StrSelect & "TblDtZaikoCarNew.ShireKbn, "
        StrSelect = StrSelect & "TblDtZaikoCarNew.HontaiShirePrice, "
        StrSelect = StrSelect & "TblDtZaikoCarNew.HontaiPriceTaxKbn, "
        StrSelect = StrSelect & "TblDtZaikoCarNew.UnpanHiyo, "
        StrSelect = StrSelect & "TblDtZaikoCarNew.UnpanHiyoTaxKbn, "
        StrSelect = StrSelect & "TblDtZaikoCarNew.RakusatsuRyo, "
        StrSelect = StrSelect & "TblDtZaikoCarNew.RakusatsuRyoTaxKbn, "
        StrSelect = StrSelect & "TblDtZaikoCarNew.MichokaJidoshaZei, "
        StrSelect = StrSelect & "TblDtZaikoCarNew.HokenRyo, "
        StrSelect = StrSelect & "TblDtZaikoCarNew.RecycleDepoMoney, "
        ' The staff view's name comes from PubCnViewViewMfCarEtc5Staff at run time. Each of its
        ' columns is trimmed and aliased, so the result field names stay fixed whatever the view
        ' is called.
        StrSelect = StrSelect & "TRIM(" & PubCnViewViewMfCarEtc5Staff & ".Name1 & '') as Name1, "
        StrSelect = StrSelect & "TRIM(" & PubCnViewViewMfCarEtc5Staff & ".Name2 & '') as Name2, "
        StrSelect = StrSelect & "TRIM(" & PubCnViewViewMfCarEtc5Staff & ".SORT_ID & '') as SORT_ID, "

        StrSelect = StrSelect & "TblDtShahanMain.FuzokuhinTaxRitsu, "
        StrSelect = StrSelect & "TblDtShahanMain.TokubetsuTaxRitsu,  "
        StrSelect = StrSelect & "TblDtShahanSubFuzoku.FusokuGenkaTotal, "
        ' Both accessory tables have a FusokuGenkaTotal column, so the second is aliased
        ' FusokuGenkaTotalT to keep the two apart in the result set.
        StrSelect = StrSelect & "TblDtShahanSubFuzokuT.FusokuGenkaTotal as FusokuGenkaTotalT "

        ' The nested parentheses follow the Access/Jet rule that multiple joins must be grouped.
        ' The six opening brackets match the first six of the seven LEFT JOINs, and the last join
        ' stays unbracketed.
        StrFrom = "FROM ((((((TblDtShahanMain "
        StrFrom = StrFrom & "LEFT JOIN TblDtShahanSubSaleCar ON "
        StrFrom = StrFrom & "TblDtShahanMain.OrderNo = TblDtShahanSubSaleCar.OrderNo) "
        StrFrom = StrFrom & "LEFT JOIN TblDtShahanSubNotes ON "
        StrFrom = StrFrom & "TblDtShahanMain.OrderNo = TblDtShahanSubNotes.OrderNo) "
        StrFrom = StrFrom & "LEFT JOIN TblDtZaikoCarNew ON "
        ' The stock car tables are reached through the sale car's ShireSharyoKey. An order without
        ' a sale car row therefore gets NULL for every stock car column, and LEFT JOIN still keeps
        ' the order.
        StrFrom = StrFrom & "TblDtShahanSubSaleCar.ShireSharyoKey = TblDtZaikoCarNew.CustCarIdKey) "
        StrFrom = StrFrom & "LEFT JOIN TblDtZaikoCarNewSub ON "
        StrFrom = StrFrom & "TblDtShahanSubSaleCar.ShireSharyoKey = TblDtZaikoCarNewSub.CustCarIdKey) "
        StrFrom = StrFrom & "LEFT JOIN " & PubCnViewViewMfCarEtc5Staff & " ON "
        StrFrom = StrFrom & "TblDtShahanMain.StaffCd = " & PubCnViewViewMfCarEtc5Staff & ".DtlKey) "
        StrFrom = StrFrom & "LEFT JOIN TblDtShahanSubFuzoku ON "
        StrFrom = StrFrom & "TblDtShahanMain.OrderNo = TblDtShahanSubFuzoku.OrderNo) "
        StrFrom = StrFrom & "LEFT JOIN TblDtShahanSubFuzokuT ON "
        StrFrom = StrFrom & "TblDtShahanMain.OrderNo = TblDtShahanSubFuzokuT.OrderNo "

        ' ObjStrWhere is placed directly after the FROM text and before ORDER BY. It must be
        ' either empty or a complete WHERE clause ending in whitespace, or the two clauses run
        ' together.
        StrOrder = ObjStrWhere

        ' Codes 3 to 6 sort by the staff view's SORT_ID and the staff code first, then by order or
        ' estimate date, descending for odd codes and ascending for even ones.
        Select Case InIntSortType
            Case 3
                StrOrder = StrOrder & "ORDER BY " & PubCnViewViewMfCarEtc5Staff & ".SORT_ID, TblDtShahanMain.StaffCd, TblDtShahanMain.DateOrder DESC; "
            Case 4
                StrOrder = StrOrder & "ORDER BY " & PubCnViewViewMfCarEtc5Staff & ".SORT_ID, TblDtShahanMain.StaffCd, TblDtShahanMain.DateOrder; "
            Case 5
                StrOrder = StrOrder & "ORDER BY " & PubCnViewViewMfCarEtc5Staff & ".SORT_ID, TblDtShahanMain.StaffCd, TblDtShahanMain.DateEstimate DESC; "
            Case 6
                StrOrder = StrOrder & "ORDER BY " & PubCnViewViewMfCarEtc5Staff & ".SORT_ID, TblDtShahanMain.StaffCd, TblDtShahanMain.DateEstimate; "
            Case 7
                ' Codes 7 to 10 put the date first and the staff ordering second; code 11 builds
                ' the same clause as code 7.
                StrOrder = StrOrder & "ORDER BY TblDtShahanMain.DateOrder DESC, " & PubCnViewViewMfCarEtc5Staff & ".SORT_ID, TblDtShahanMain.StaffCd;"
            Case 8
                StrOrder = StrOrder & "ORDER BY TblDtShahanMain.DateOrder, " & PubCnViewViewMfCarEtc5Staff & ".SORT_ID, TblDtShahanMain.StaffCd;"
            Case 9
                StrOrder = StrOrder & "ORDER BY TblDtShahanMain.DateEstimate DESC, " & PubCnViewViewMfCarEtc5Staff & ".SORT_ID, TblDtShahanMain.StaffCd;"
            Case 10
                StrOrder = StrOrder & "ORDER BY TblDtShahanMain.DateEstimate, " & PubCnViewViewMfCarEtc5Staff & ".SORT_ID, TblDtShahanMain.StaffCd;"
            Case 11
                StrOrder = StrOrder & "ORDER BY TblDtShahanMain.DateOrder DESC, " & PubCnViewViewMfCarEtc5Staff & ".SORT_ID, TblDtShahanMain.StaffCd;"
            ' Any other code, including 0, 1 and 2, sorts by order number, newest first.
            Case Else
                StrOrder = StrOrder & "ORDER BY TblDtShahanMain.OrderNo Desc ;"
        End Select

        ' The complete statement is stored in PubStrCtrl002 for other code to use; the method
        ' itself returns nothing and does not execute the query.
        PubStrCtrl002 = StrSelect & StrFrom & StrOrder

    End Sub

End Class
