Imports System.Runtime.InteropServices
Imports CP8GETNTP
Imports CP8GETE2

Partial Public Class ComFrmMfCustomerCarLine
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Its range is set to the record count in P_FormSet and it advances as each row is loaded into
    ''' the grid. It is reset to 0 once loading ends.
    ''' </summary>
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar

    ''' <summary>
    ''' Holds the full query from the last P_FormSet run that found rows: the SELECT list, FROM,
    ''' WHERE and ORDER BY. Later runs that return early leave it unchanged.
    ''' </summary>
    Private ObjNowSqlString As String                   '抽出SQL
    ''' <summary>
    ''' Holds only the WHERE clause of that last query, including its trailing space. It is the same
    ''' string that was passed to P_GetRecCount.
    ''' </summary>
    Private ObjNowSqlWhere As String                    '抽出SQL
    ''' <summary>
    ''' Holds the same query as ObjNowSqlString without the ORDER BY clause and its trailing
    ''' semicolon.
    ''' </summary>
    Private ObjNowSqlStringNoneOrder As String          '抽出SQL（ORDER無し）
    ''' <summary>
    ''' Read by S_Selected. Values 0, 1 and 3 copy the car key of the chosen row; any other value
    ''' copies nothing but still closes the form.
    ''' </summary>
    Private ObjIntTargetJob As Integer                  '選択時処理対象


    ''' <summary>
    ''' 画面を初期化します。
    ''' </summary>
    Private Function P_FormSet() As Integer
        ' Appended to any error message raised while reading rows, so the message names the
        ' routine it came from.
        Const C_LocalSubName As String = "P_FormSet"
        Dim ObjOleDbCommand As System.Data.OleDb.OleDbCommand         'DBコマンド
        Dim ObjOleDbDataReader As System.Data.OleDb.OleDbDataReader     'DBデータリーダー
        Dim IntRecCount As Integer
        Dim StrDateSta As String
        Dim StrDateEnd As String

        ' The default result is 0. The function overwrites it with the number of grid rows loaded
        ' once reading has run.
        P_FormSet = 0

        'SQL文
        Dim ObjSelectString As String
        Dim ObjFromString As String
        Dim ObjSortString As String

        'データを取得するSQL文の編集
        ObjSelectString = ""
        ' Every column read by name in the reader loop below must stay in this list. The loop
        ' looks each field up by its column name.
        ObjSelectString = ObjSelectString & "SELECT "

        ObjSelectString = ObjSelectString & "TblMfCustomerCarNew.ShadaiBango, "
        ObjSelectString = ObjSelectString & "TblMfCustomerCarNew.RikuunKyoku, "
        ObjSelectString = ObjSelectString & "TblMfCustomerCarNew.NumPlateNum1, "
        ObjSelectString = ObjSelectString & "TblMfCustomerCarNew.NumPlateKigo, "
        ObjSelectString = ObjSelectString & "TblMfCustomerCarNew.NumPlateNum2, "
        ObjSelectString = ObjSelectString & "TblMfCustomerCarNew.CarName, "
        ObjSelectString = ObjSelectString & "TblMfCustomerCarNew.CarKindNm, "
        ObjSelectString = ObjSelectString & "TblMfCustomerCarNew.DateShaken, "
        ObjSelectString = ObjSelectString & "TblMfCustomerCarNew.DateNosha, "
        ObjSelectString = ObjSelectString & "TblMfCustomerCarNew.NiniHokenEnd, "
        ObjSelectString = ObjSelectString & "TblMfCustomerCarNew.NoshaKbn, "
        ObjSelectString = ObjSelectString & "TblMfCustomerCarNew.Katashiki,  "
        ObjSelectString = ObjSelectString & "TblMfCustomerCarNew.GendokiKatashiki, "
        ObjSelectString = ObjSelectString & "TblMfCustomerCarNew.BodyColor, "
        ObjSelectString = ObjSelectString & "TblMfCustomerCarNew.GradeType, "
        ObjSelectString = ObjSelectString & "TblMfCustomerCarNew.CustCarIdKey, "
        ObjSelectString = ObjSelectString & "TblMfCustomerCarNew.CustomerCd, "
        ' CutomerName is spelled as the column name used here. The customer-name filter and grid
        ' column 5 use that same spelling.
        ObjSelectString = ObjSelectString & "TblMfCustomer.CutomerName, "
        ObjSelectString = ObjSelectString & "TblMfCustomer.CustomerGroupName, "
        ObjSelectString = ObjSelectString & "TblMfCustomer.CustomerStaffName, "
        ObjSelectString = ObjSelectString & "TblMfCustomer.PostNo, "
        ObjSelectString = ObjSelectString & "TblMfCustomer.PrefName, "
        ObjSelectString = ObjSelectString & "TblMfCustomer.CityName, "
        ObjSelectString = ObjSelectString & "TblMfCustomer.ChoikiName, "
        ObjSelectString = ObjSelectString & "TblMfCustomer.Banchi, "
        ObjSelectString = ObjSelectString & "TblMfCustomer.BuillName, "
        ObjSelectString = ObjSelectString & "TblMfCustomer.RoomNo, "
        ObjSelectString = ObjSelectString & "TblMfCustomer.TelNo, "
        ObjSelectString = ObjSelectString & "TblMfCustomer.Tel_CellNo, "
        ObjSelectString = ObjSelectString & "TblMfCustomerCarNew.DeleteFlg, "
        ObjSelectString = ObjSelectString & "TblMfCustomerCarNew.KatashikiNo, "
        ObjSelectString = ObjSelectString & "TblMfCustomerCarNew.RuibetsuNo, "
        ObjSelectString = ObjSelectString & "TblMfCustomerCarNew.SokoKyori "
        ' This entry carries its own leading comma because the previous entry ends without one.
        ' DateToroku feeds the date filter for CmbDateType index 3 and grid column 18.
        ObjSelectString = ObjSelectString & ", TblMfCustomerCarNew.DateToroku "

        ObjFromString = ""
        ' The LEFT JOIN keeps car rows that have no matching customer. Their customer columns come
        ' back null and show as empty text in the grid.
        ObjFromString = ObjFromString & "TblMfCustomerCarNew "
        ObjFromString = ObjFromString & "LEFT JOIN TblMfCustomer ON "
        ObjFromString = ObjFromString & "TblMfCustomerCarNew.CustomerCd = " & "TblMfCustomer.CustomerCd "

        ObjSortString = ""
        ' The sort clause is kept apart from the WHERE clause. That lets the WHERE clause be
        ' passed alone to P_GetRecCount and saved without ordering in ObjNowSqlWhere.
        ObjSortString = ObjSortString & "ORDER BY " & "TblMfCustomerCarNew.ShadaiBango;"


        'SQL文の編集（Where）
        Dim ObjWhereString As String
        ' Only rows whose DeleteFlg is '0' are listed. Every later condition is appended to this
        ' clause with AND.
        ObjWhereString = "WHERE(TblMfCustomerCarNew.DeleteFlg='0')"


        '車検日時
        If Trim((txtDateSta.Text + Space(1))) <> "" Then
            ' CmbDateType picks which date the range applies to and how it is compared. Indexes 0
            ' to 2 use DateShaken and index 3 uses DateToroku. Any other index, including -1 when
            ' nothing is selected, adds no date condition.
            Select Case CmbDateType.SelectedIndex
                Case 0
                    ' The Is Not Null and <>'' checks drop rows with no date before Format$ runs
                    ' on them. The compare is between strings, and it follows date order because
                    ' the 'yyyymmdd' format is fixed width with the year first.
                    ObjWhereString = ObjWhereString & " AND (TblMfCustomerCarNew.DateShaken Is Not Null) "
                    ObjWhereString = ObjWhereString & " AND (TblMfCustomerCarNew.DateShaken <>'') "
                    ObjWhereString = ObjWhereString & " AND (Format$(" & "TblMfCustomerCarNew.DateShaken,'yyyymmdd') >='" & P_DateFormat2(txtDateSta.Text, 201) & "')"
                Case 1
                    ' For index 1, only month and day are compared: the stored date is shifted six
                    ' months later, then formatted as 'mmdd'. A date in August becomes the
                    ' following February, so its February mmdd is what meets the bound, whatever
                    ' the year.
                    StrDateSta = P_DateFormat2(txtDateSta.Text, 206)
                    'DateAddを使用
                    ObjWhereString = ObjWhereString & " AND (TblMfCustomerCarNew.DateShaken Is Not Null) "
                    ObjWhereString = ObjWhereString & " AND (TblMfCustomerCarNew.DateShaken <>'') "
                    ' The IIf yields '' for an empty date. '' sorts before any digit string, so
                    ' such a row fails this >= test.
                    ObjWhereString = ObjWhereString & " AND ((" & "(IIf([TblMfCustomerCarNew.DateShaken] & ''<>''" & _
                                                            ",Format$(DateAdd('m',6,[TblMfCustomerCarNew.DateShaken]),'mmdd')" & _
                                                            ",''" & "))>='" & StrDateSta & "')) "
                '3ヶ月～3年超
                Case 2
                    ' For index 2, the month and day of the stored date itself are compared with
                    ' the start value's 'mmdd' form. The year is not shifted.
                    StrDateSta = P_DateFormat2(txtDateSta.Text, 206)
                    ObjWhereString = ObjWhereString & " AND (TblMfCustomerCarNew.DateShaken Is Not Null) "
                    ObjWhereString = ObjWhereString & " AND (TblMfCustomerCarNew.DateShaken <>'') "
                    ObjWhereString = ObjWhereString & " AND (" & "IIf([TblMfCustomerCarNew.DateShaken] & ''<>''" & _
                                                            ",Format$([TblMfCustomerCarNew.DateShaken],'mmdd')" & _
                                                            ",''" & ")>='" & StrDateSta & "') "
                    ' The text is now re-formatted and checked for inequality against the stored
                    ' date's 'yyyy' value. Rows whose stored year equals that value are excluded.
                    StrDateSta = P_DateFormat2(txtDateSta.Text, 204)
                    ObjWhereString = ObjWhereString & " AND (" & "IIf([TblMfCustomerCarNew.DateShaken] & ''<>''" & _
                                                            ",Format$([TblMfCustomerCarNew.DateShaken],'yyyy')" & _
                                                            ",''" & ")<>'" & StrDateSta & "') "
                ' Index 3 applies the same eight-digit comparison as index 0, but to DateToroku
                ' instead of DateShaken.
                Case 3
                    ObjWhereString = ObjWhereString & " AND (TblMfCustomerCarNew.DateToroku Is Not Null) "
                    ObjWhereString = ObjWhereString & " AND (TblMfCustomerCarNew.DateToroku <>'') "
                    ObjWhereString = ObjWhereString & " AND (Format$(" & "TblMfCustomerCarNew.DateToroku,'yyyymmdd') >='" & P_DateFormat2(txtDateSta.Text, 201) & "')"
                Case Else
            End Select

        End If

        ' This end bound mirrors the start bound with <=. When both are given, all conditions are
        ' ANDed. With indexes 1 or 2, a start of '1101' and an end of '0131' then need mmdd >=
        ' 1101 and <= 0131 together, so no row matches.
        If Trim((txtDateEnd.Text + Space(1))) <> "" Then
            Select Case CmbDateType.SelectedIndex
                Case 0
                    ObjWhereString = ObjWhereString & " AND (TblMfCustomerCarNew.DateShaken Is Not Null) "
                    ObjWhereString = ObjWhereString & " AND (TblMfCustomerCarNew.DateShaken <>'') "
                    ObjWhereString = ObjWhereString & " AND (Format$(" & "TblMfCustomerCarNew.DateShaken,'yyyymmdd') <='" & P_DateFormat2(txtDateEnd.Text, 201) & "')"
                Case 1
                    StrDateEnd = P_DateFormat2(txtDateEnd.Text, 206)
                    'DateAddを使用
                    ObjWhereString = ObjWhereString & " AND (TblMfCustomerCarNew.DateShaken Is Not Null) "
                    ObjWhereString = ObjWhereString & " AND (TblMfCustomerCarNew.DateShaken <>'') "
                    ObjWhereString = ObjWhereString & " AND ((" & "(IIf([TblMfCustomerCarNew.DateShaken] & ''<>''" & _
                                                            ",Format$(DateAdd('m',6,[TblMfCustomerCarNew.DateShaken]),'mmdd')" & _
                                                            ",''" & "))<='" & StrDateEnd & "')) "
                '3ヶ月～3年超
                Case 2
                    ' With index 2 and both bounds filled, the year-inequality test is added
                    ' twice. One test uses the start text's year form and one the end text's, so
                    ' rows matching either value are dropped.
                    StrDateEnd = P_DateFormat2(txtDateEnd.Text, 206)
                    ObjWhereString = ObjWhereString & " AND (TblMfCustomerCarNew.DateShaken Is Not Null) "
                    ObjWhereString = ObjWhereString & " AND (TblMfCustomerCarNew.DateShaken <>'') "
                    ObjWhereString = ObjWhereString & " AND (" & "IIf([TblMfCustomerCarNew.DateShaken] & ''<>''" & _
                                                            ",Format$([TblMfCustomerCarNew.DateShaken],'mmdd')" & _
                                                            ",''" & ")<='" & StrDateEnd & "') "

                    StrDateEnd = P_DateFormat2(txtDateEnd.Text, 204)
                    ObjWhereString = ObjWhereString & " AND (" & "IIf([TblMfCustomerCarNew.DateShaken] & ''<>''" & _
                                                            ",Format$([TblMfCustomerCarNew.DateShaken],'yyyy')" & _
                                                            ",''" & ")<>'" & StrDateEnd & "') "
                Case 3
                    ObjWhereString = ObjWhereString & " AND (TblMfCustomerCarNew.DateToroku Is Not Null) "
                    ObjWhereString = ObjWhereString & " AND (TblMfCustomerCarNew.DateToroku <>'') "
                    ObjWhereString = ObjWhereString & " AND (Format$(" & "TblMfCustomerCarNew.DateToroku,'yyyymmdd') <='" & P_DateFormat2(txtDateEnd.Text, 201) & "')"
                Case Else
            End Select

        End If

        '②納車日時
        If Trim(txtDateNoshaSta.Text & "") <> "" Then
            ' The DateNosha range has two bounds that act on their own. Giving only one leaves the
            ' other side open, and each uses the same null and empty guards as the inspection
            ' date.
            ObjWhereString = ObjWhereString & " AND (TblMfCustomerCarNew.DateNosha Is Not Null) "
            ObjWhereString = ObjWhereString & " AND (TblMfCustomerCarNew.DateNosha <>'') "
            ObjWhereString = ObjWhereString & " AND (Format$(" & "TblMfCustomerCarNew.DateNosha,'yyyymmdd') >='" & P_DateFormat2(txtDateNoshaSta.Text, 201) & "')"
        End If

        If Trim(txtDateNoshaEnd.Text & "") <> "" Then
            ObjWhereString = ObjWhereString & " AND (TblMfCustomerCarNew.DateNosha Is Not Null) "
            ObjWhereString = ObjWhereString & " AND (TblMfCustomerCarNew.DateNosha <>'') "
            ObjWhereString = ObjWhereString & " AND (Format$(" & "TblMfCustomerCarNew.DateNosha,'yyyymmdd') <='" & P_DateFormat2(txtDateNoshaEnd.Text, 201) & "')"
        End If

        '③２年目以降保険満了日時
        If Trim(txtNiniHokenEndSta.Text & "") <> "" Then
            ' The NiniHokenEnd range works the same way as the delivery-date range: each filled
            ' bound adds its own eight-digit string comparison.
            ObjWhereString = ObjWhereString & " AND (TblMfCustomerCarNew.NiniHokenEnd Is Not Null) "
            ObjWhereString = ObjWhereString & " AND (TblMfCustomerCarNew.NiniHokenEnd <>'') "
            ObjWhereString = ObjWhereString & " AND (Format$(" & "TblMfCustomerCarNew.NiniHokenEnd,'yyyymmdd') >='" & P_DateFormat2(txtNiniHokenEndSta.Text, 201) & "')"
        End If

        If Trim(txtNiniHokenEndEnd.Text & "") <> "" Then
            ObjWhereString = ObjWhereString & " AND (TblMfCustomerCarNew.NiniHokenEnd Is Not Null) "
            ObjWhereString = ObjWhereString & " AND (TblMfCustomerCarNew.NiniHokenEnd <>'') "
            ObjWhereString = ObjWhereString & " AND (Format$(" & "TblMfCustomerCarNew.NiniHokenEnd,'yyyymmdd') <='" & P_DateFormat2(txtNiniHokenEndEnd.Text, 201) & "')"
        End If


        '車台番号（部分一致）
        If Trim((txtShadaiBango.Text + Space(1))) <> "" Then
            ' The user text passes through P_GetForDbSetString before it goes inside the quoted
            ' literal. It is wrapped in % on both sides, so the value may appear anywhere in the
            ' column.
            ObjWhereString = ObjWhereString & "AND (" & "TblMfCustomerCarNew.ShadaiBango Like '%" & P_GetForDbSetString(Trim(txtShadaiBango.Text + Space(1))) & "%') "
        End If
        '車名（部分一致）
        If Trim((txtNameOfCar.Text + Space(1))) <> "" Then
            ' The match runs against CarName, a single space, and CarKindNm. Text that spans both
            ' parts, written the way grid column 3 shows them, can therefore match.
            ObjWhereString = ObjWhereString & "AND (" & "TblMfCustomerCarNew.CarName & ' ' & TblMfCustomerCarNew.CarKindNm Like '%" & P_GetForDbSetString(Trim(txtNameOfCar.Text + Space(1))) & "%') "
        End If
        '運輸局（部分一致）
        If Trim((txtNumPlateR.Text + Space(1))) <> "" Then
            ObjWhereString = ObjWhereString & "AND (" & "TblMfCustomerCarNew.RikuunKyoku Like '%" & P_GetForDbSetString(Trim(txtNumPlateR.Text + Space(1))) & "%') "
        End If
        '4ナンバー（部分一致）
        If Trim((txtNumPlate4N.Text + Space(1))) <> "" Then
            ObjWhereString = ObjWhereString & "AND (" & "TblMfCustomerCarNew.NumPlateNum2 Like '%" & P_GetForDbSetString(Trim(txtNumPlate4N.Text + Space(1))) & "%') "
        End If

        '顧客名（部分一致）
        If Trim((txtCustomerName.Text + Space(1))) <> "" Then
            ' The three name parts are joined with no separator, so text crossing a boundary
            ' matches only when typed without a space. Grid column 5 shows the same parts with
            ' spaces between them.
            ObjWhereString = ObjWhereString & "AND (" & "TblMfCustomer.CutomerName & TblMfCustomer.CustomerGroupName & TblMfCustomer.CustomerStaffName Like '%" & P_GetForDbSetString(Trim(txtCustomerName.Text + Space(1))) & "%') "
        End If

        '顧客住所（部分一致）
        If Trim((txtCustomerAdress.Text + Space(1))) <> "" Then
            ' The seven address parts are joined with no separator. Grid column 6 shows a space
            ' after PostNo only, so a copied address matches only once that space is removed.
            ObjWhereString = ObjWhereString & "AND (" & "TblMfCustomer.PostNo & TblMfCustomer.PrefName & TblMfCustomer.CityName & TblMfCustomer.ChoikiName & TblMfCustomer.Banchi & TblMfCustomer.BuillName & TblMfCustomer.RoomNo Like '%" & P_GetForDbSetString(Trim(txtCustomerAdress.Text + Space(1))) & "%') "
        End If

        'キー指定検索（車両）
        If Trim((txtCustCarIdKey.Text + Space(1))) <> "" Then
            ' A car key of zero or below adds no condition. Only a positive key limits the result
            ' to that one CustCarIdKey.
            If CInt(txtCustCarIdKey.Text + Space(1)) > 0 Then
                ObjWhereString = ObjWhereString & "AND (" & "TblMfCustomerCarNew.CustCarIdKey = " & CInt(txtCustCarIdKey.Text + Space(1)) & ")"
            End If
        End If
        'キー指定検索（顧客）
        If Trim((txtCustomerCd.Text + Space(1))) <> "" Then
            ' Unlike the car key, this check has no positive test. Any integer typed, including 0,
            ' becomes an equality condition on CustomerCd.
            ObjWhereString = ObjWhereString & "AND (" & "TblMfCustomerCarNew.CustomerCd = " & CInt(txtCustomerCd.Text + Space(1)) & ")"
        End If
        ObjWhereString = ObjWhereString & Space(1)

        '   該当車台台数の取得
        IntRecCount = CInt(P_GetRecCount(ObjFromString, ObjWhereString))
        If IntRecCount > 500 Then
            ' Declining the prompt returns Nothing, which an Integer function turns into 0. The
            ' caller then sees the same result as for no rows, and the grid keeps its earlier
            ' contents because it has not been cleared yet.
            If Not P_MsgYorN("抽出対象データが " & IntRecCount & " 件あります。" & vbCrLf & "このまま処理を継続しますか？", 1, 1) Then Return Nothing
        End If
        ' With no matching rows the function returns 0 before the grid is touched, so the previous
        ' results stay on screen.
        If IntRecCount = 0 Then Return Nothing
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = IntRecCount
        ProgressBar1.Value = 0 '初期化

        ' These three strings are saved only after the count checks pass. A run that returns early
        ' keeps the previous query in these fields.
        ObjNowSqlString = ObjSelectString & "FROM " & ObjFromString & ObjWhereString & ObjSortString
        ObjNowSqlWhere = ObjWhereString
        ObjNowSqlStringNoneOrder = ObjSelectString & "FROM " & ObjFromString & ObjWhereString

        'コマンド作成&プロバイダー設定
        ObjOleDbCommand = New System.Data.OleDb.OleDbCommand(ObjNowSqlString, PubCnDat)
        ' The reader is opened outside the Try. Errors from running the query therefore reach the
        ' caller instead of the message box below.
        ObjOleDbDataReader = ObjOleDbCommand.ExecuteReader
        Try
            'レコード数クリア
            IntRecCount = 0
            ' The grid is emptied first. It then grows by one row per record, so the current
            ' record's row index is always IntRecCount - 1.
            FpSpread1.Sheets(0).RowCount = IntRecCount
            'データリーダーの読み込み
            While Not ObjOleDbDataReader.Read = False

                IntRecCount = IntRecCount + 1
                ' The row count is raised before any cell is written. The cells addressed at
                ' IntRecCount - 1 below therefore already exist.
                FpSpread1.Sheets(0).RowCount = IntRecCount    '表示レコード数設定

                '車台番号
                FpSpread1.Sheets(0).Cells(IntRecCount - 1, 1).Value = ObjOleDbDataReader.Item("ShadaiBango").ToString & ""

                '車両情報
                FpSpread1.Sheets(0).Cells(IntRecCount - 1, 2).Value = _
                Trim(ObjOleDbDataReader.Item("RikuunKyoku").ToString + Space(1)) & " " &
                Trim(ObjOleDbDataReader.Item("NumPlateNum1").ToString + Space(1)) & " " &
                Trim(ObjOleDbDataReader.Item("NumPlateKigo").ToString + Space(1)) & " " &
                Trim(ObjOleDbDataReader.Item("NumPlateNum2").ToString + Space(1)) & ""

                '車名
                FpSpread1.Sheets(0).Cells(IntRecCount - 1, 3).Value = _
                Trim(ObjOleDbDataReader.Item("CarName").ToString + Space(1)) & " " &
                Trim(ObjOleDbDataReader.Item("CarKindNm").ToString + Space(1)) & ""

                '車検日
                FpSpread1.Sheets(0).Cells(IntRecCount - 1, 4).Value = P_DateFormat2(ObjOleDbDataReader.Item("DateShaken").ToString & "", 2)
                '顧客名
                FpSpread1.Sheets(0).Cells(IntRecCount - 1, 5).Value = Trim(ObjOleDbDataReader.Item("CutomerName").ToString + Space(1)) & " " &
                                                                   Trim(ObjOleDbDataReader.Item("CustomerGroupName").ToString + Space(1)) & " " &
                                                                   Trim(ObjOleDbDataReader.Item("CustomerStaffName").ToString + Space(1)) & ""

                '顧客住所
                FpSpread1.Sheets(0).Cells(IntRecCount - 1, 6).Value = _
                Trim(ObjOleDbDataReader.Item("PostNo").ToString + Space(1)) & " " &
                Trim(ObjOleDbDataReader.Item("PrefName").ToString + Space(1)) & "" &
                Trim(ObjOleDbDataReader.Item("CityName").ToString + Space(1)) & "" &
                Trim(ObjOleDbDataReader.Item("ChoikiName").ToString + Space(1)) & "" &
                Trim(ObjOleDbDataReader.Item("Banchi").ToString + Space(1)) & "" &
                Trim(ObjOleDbDataReader.Item("BuillName").ToString + Space(1)) & "" &
                Trim(ObjOleDbDataReader.Item("RoomNo").ToString + Space(1)) & ""

                '納車日
                FpSpread1.Sheets(0).Cells(IntRecCount - 1, 8).Value = P_DateFormat2(ObjOleDbDataReader.Item("DateNosha").ToString & "", 2)
                '２年目以降満了
                FpSpread1.Sheets(0).Cells(IntRecCount - 1, 9).Value = P_DateFormat2(ObjOleDbDataReader.Item("NiniHokenEnd").ToString & "", 2)

                ' NoshaKbn is only converted when it is numeric. Int drops any fraction and the
                ' result is turned into display text, while null or non-numeric values leave
                ' column 11 empty.
                If IsNumeric(Trim(ObjOleDbDataReader.Item("NoshaKbn").ToString() & "")) = True Then
                    FpSpread1.Sheets(0).Cells(IntRecCount - 1, 11).Value = _
                    P_TransComboConst_NoshaKbn(CInt(Int(ObjOleDbDataReader.Item("NoshaKbn").ToString())))
                Else
                    FpSpread1.Sheets(0).Cells(IntRecCount - 1, 11).Value = ""
                End If
                '型式
                FpSpread1.Sheets(0).Cells(IntRecCount - 1, 12).Value = _
                Trim(ObjOleDbDataReader.Item("Katashiki").ToString + Space(1)) & ""

                '原動機型式
                FpSpread1.Sheets(0).Cells(IntRecCount - 1, 10).Value = _
                Trim(ObjOleDbDataReader.Item("GendokiKatashiki").ToString + Space(1)) & ""

                'ボディーカラー
                FpSpread1.Sheets(0).Cells(IntRecCount - 1, 13).Value = _
                Trim(ObjOleDbDataReader.Item("BodyColor").ToString + Space(1)) & ""

                'グレード
                FpSpread1.Sheets(0).Cells(IntRecCount - 1, 14).Value = _
                Trim(ObjOleDbDataReader.Item("GradeType").ToString + Space(1)) & ""

                '顧客電話番号（車両）
                FpSpread1.Sheets(0).Cells(IntRecCount - 1, 15).Value = _
                Trim(ObjOleDbDataReader.Item("TelNo").ToString + Space(1)) & ""

                '車両キー
                FpSpread1.Sheets(0).Cells(IntRecCount - 1, 16).Value = ObjOleDbDataReader.Item("CustCarIdKey").ToString & ""

                '顧客キー
                FpSpread1.Sheets(0).Cells(IntRecCount - 1, 17).Value = ObjOleDbDataReader.Item("CustomerCd").ToString & ""

                '登録日
                FpSpread1.Sheets(0).Cells(IntRecCount - 1, 18).Value = P_DateFormat2(ObjOleDbDataReader.Item("DateToroku").ToString & "", 2)

                ' The progress value follows the grid's row count, which matches IntRecCount after
                ' each added row.
                ProgressBar1.Value = FpSpread1.ActiveSheet.RowCount
            End While

        Catch ex As Exception
            ' A failure partway through keeps the rows already loaded and shows the error with the
            ' routine name. The function still returns the number of rows loaded.
            S_MsgBox(ex.Message.ToString() & vbCrLf & C_LocalSubName, "S", 1)
        End Try

        ' The bar is moved to its maximum and then reset to 0, leaving it empty for the next
        ' search.
        ProgressBar1.Value = ProgressBar1.Maximum
        ProgressBar1.Value = 0 '初期化

        ' The return value is the number of rows actually loaded. It can differ from the earlier
        ' count if data changed between the two queries or if reading stopped on an error.
        P_FormSet = IntRecCount

        'データリーダークローズ
        ObjOleDbDataReader.Close()

        'コマンド閉
        ObjOleDbCommand.Dispose()
    End Function


    ''' <summary>
    ''' TextBoxをクリアする
    ''' </summary>
    Private Sub S_FormClear()
        ' Empties the Text of each element of ObjSelectStringBox, from index 0 up to its upper
        ' bound.
        Dim IntBoxCnt As Integer

        For IntBoxCnt = 0 To UBound(ObjSelectStringBox)
            ObjSelectStringBox(IntBoxCnt).Text = ""
        Next IntBoxCnt
    End Sub

    ''' <summary>
    ''' 一覧用フィールドの値の取扱を設定します。
    ''' </summary>
    Private Sub S_Selected(ByVal InIntRow As Integer, ByVal InIntMode As Integer)

        ' Mode 1 treats the row as chosen and closes the form. Any other mode opens a map for the
        ' address text in grid column 6 of the same row.
        If InIntMode = 1 Then
            ' Jobs 0, 1 and 3 all copy the car key from column 16 into PubStrSelectIndex1. Any
            ' other job value leaves it unchanged and the form still closes.
            Select Case ObjIntTargetJob
                Case 0, 3
                    PubStrSelectIndex1 = FpSpread1.ActiveSheet.Cells(InIntRow, 16).Value
                Case 1
                    PubStrSelectIndex1 = FpSpread1.ActiveSheet.Cells(InIntRow, 16).Value
            End Select

            Me.Close()
        Else
            ' The address passed is the combined text P_FormSet wrote into column 6. Appending ""
            ' turns an empty cell into an empty string.
            S_OpenGoogleMap(FpSpread1.ActiveSheet.Cells(InIntRow, 6).Value & "")
        End If
    End Sub

End Class
