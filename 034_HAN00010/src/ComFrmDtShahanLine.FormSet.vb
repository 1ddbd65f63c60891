Imports System.Data.OleDb
Partial Public Class ComFrmDtShahanLine
    Inherits System.Windows.Forms.Form

    '○ 初期処理

    'モード
    '検索文字列

    'オープン後正常に閉じたか

    '------------------------------------------------------------------------------------
    '   [機能]初期表示処理
    '------------------------------------------------------------------------------------
    Private Function P_FormSet() As Integer
        ' Builds a Jet SQL query from the search fields, reads it through PubCnDat and fills grid
        ' columns 1 to 14, one row per order. It returns the number of rows shown. F1 calls
        ' S_SpdInit before this, and mode 21 uses P_FormSetShitadori instead.
        Dim Ocm00 As OleDbCommand
        Dim Ord00 As OleDbDataReader

        Dim IntSetRow As Integer                    'スプレッド行数
        Dim db_kns As Double                        '金額

        P_FormSet = 0

        '
        ' SQL 作成
        Dim selectName As String = "SELECT "
        selectName &= "TblDtShahanMain.OrderNo, "                    'Int32
        selectName &= "TblDtShahanMain.DateEstimate, "               'DateTiem
        selectName &= "TblDtShahanMain.DateOrder, "                  'DateTiem
        selectName &= "TblDtShahanMain.CreateDay, "                  'DateTiem
        ' All_TotalKin and TaxTotalKin are added together for the amount column and the footer
        ' total.
        selectName &= "TblDtShahanMain.All_TotalKin, "               'Double
        selectName &= "TblDtShahanMain.CutomerName, "                'Nvarchar(60)
        selectName &= "TblDtShahanMain.CustomerCd, "                 'Nvarchar(14)
        selectName &= "TblDtShahanMain.TaxHoho, "                    'Short
        selectName &= "TblDtShahanMain.TaxHasuShori, "               'Short
        selectName &= "TblDtShahanSubSaleCar.ShinChuKbn, "           'Char(10)
        selectName &= "TblDtShahanSubSaleCar.ShireSharyoKey, "       'Int32
        selectName &= "TblDtShahanSubSaleCar.CarName, "              'Nvarchar(40)
        selectName &= "TblDtShahanSubSaleCar.CarKindNm, "            'Nvarchar(40)
        selectName &= "TblDtShahanSubSaleCar.RikuunKyoku, "          'Nvarchar(40)
        selectName &= "TblDtShahanSubSaleCar.NumPlateNum1, "         'Nvarchar(10)
        selectName &= "TblDtShahanSubSaleCar.NumPlateKigo, "         'Nvarchar(10)
        selectName &= "TblDtShahanSubSaleCar.NumPlateNum2, "         'Nvarchar(6)
        selectName &= "TblDtShahanSubSaleCar.ShadaiBango, "          'Nvarchar(20)
        selectName &= "TblDtShahanSubNotes.ShitadoriCarName, "       'Nvarchar(40)
        selectName &= "TblDtShahanSubNotes.ShitadoriCarKindNm, "     'Nvarchar(40)
        selectName &= "TblDtShahanSubNotes.Notes, "
        selectName &= "TblDtShahanMain.SharyoHontaiKin,  "
        selectName &= "TblDtShahanMain.Yobi1Name, "
        selectName &= "TblDtShahanMain.Yobi1Kin,  "
        selectName &= "TblDtShahanMain.TaxRitsuAll, "
        selectName &= "TblDtShahanMain.SharyoHontaiTaxRitsu,  "
        selectName &= "TblDtShahanMain.SahryoHontaiKazeiTaishoKin, "
        selectName &= "TblDtShahanMain.SharyoHontaiTaxKin,  "
        selectName &= "TblDtShahanMain.FuzokuhinTaxRitsu, "
        selectName &= "TblDtShahanMain.FuzokuhinKin,  "
        selectName &= "TblDtShahanMain.FuzokuhinTaxKin, "
        selectName &= "TblDtShahanMain.TokubetsuTaxRitsu,  "
        selectName &= "TblDtShahanMain.TokubetsuKin, "
        selectName &= "TblDtShahanMain.TokubetsuTaxKin,  "
        selectName &= "TblDtShahanMain.Yobi2Name, "
        selectName &= "TblDtShahanMain.Yobi2Kin, "
        selectName &= "TblDtShahanMain.Yobi2TaxKin, "
        selectName &= "TblDtShahanMain.Yobi2TaxRitsu,  "
        selectName &= "TblDtShahanMain.GenkinHanbaiKakakuKin, "
        selectName &= "TblDtShahanMain.ShohiyouKazeiTaxRitsu, "
        selectName &= "TblDtShahanMain.ShohiyoKazeiTaxKin,  "
        selectName &= "TblDtShahanMain.ShohiyoKazeiTotalKin, "
        selectName &= "TblDtShahanMain.ShohiyoHiKazeiTotalKin, "
        selectName &= "TblDtShahanMain.ShohiyouTotalKin,  "
        selectName &= "TblDtShahanMain.TaxTotalKin,  "
        selectName &= "TblDtShahanMain.PayGenKin, "
        selectName &= "TblDtShahanMain.PayMoshikomiKin, "
        selectName &= "TblDtShahanMain.DatePayMoshikomi,  "
        selectName &= "TblDtShahanMain.ShitadoriSateiKin, "
        selectName &= "TblDtShahanMain.ShitadoriKakaku, "
        selectName &= "TblDtShahanMain.KazeiJigyoshaKbn,  "
        selectName &= "TblDtShahanMain.KazeiJigyoshaShitadorishaTaxKin, "
        selectName &= "TblDtShahanMain.ShitadoriZansaiKin, "
        selectName &= "TblDtShahanMain.PayAtamaKinTotal,  "
        selectName &= "TblDtShahanMain.PayKappuMotoKin, "
        selectName &= "TblDtShahanMain.KappuTesuryoKin, "
        selectName &= "TblDtShahanMain.PayJokenYobi,  "
        selectName &= "TblDtShahanMain.CustomerYosan, "
        selectName &= "TblDtShahanMain.PayAllKin, "
        selectName &= "TblDtShahanMain.DateNyukinComplete, "
        selectName &= "TblDtShahanMain.DateGenkinNyukin, "
        selectName &= "TblDtShahanMain.DateShitadoriHikitori, "
        ' The last column has no trailing comma because fromName follows directly. A column added
        ' after it needs a comma on this line.
        selectName &= "TblDtShahanMain.DateKapuNyukin "

        ' Access SQL needs the first join in parentheses when a second join follows. With LEFT
        ' JOIN, orders that have no sale-car or notes row still appear. Their fields come back as
        ' DBNull, and ToString turns DBNull into an empty cell.
        Dim fromName As String = "FROM (TblDtShahanMain "
        fromName &= "LEFT JOIN TblDtShahanSubSaleCar ON "
        fromName &= "TblDtShahanMain.OrderNo = TblDtShahanSubSaleCar.OrderNo) "
        fromName &= "LEFT JOIN TblDtShahanSubNotes ON "
        fromName &= "TblDtShahanMain.OrderNo = TblDtShahanSubNotes.OrderNo "

        ' Newest order numbers come first.
        Dim orderByName As String = "ORDER BY TblDtShahanMain.OrderNo Desc ;"
        ' Every later filter is appended with AND to this base condition, so only rows whose
        ' DeleteFlg is '0' are listed.
        Dim whereName As String = "WHERE(TblDtShahanMain.DeleteFlg='0')"

        ' A range is applied only when both its start and end are filled, so a single bound is
        ' ignored. Format$ turns each date into fixed-width yyyymmdd text, which makes the text
        ' comparison follow date order. Range 1 filters CreateDay.
        If (Trim(txtDateSta1.Text & Space(1)) <> "") And (Trim(txtDateEnd1.Text & Space(1)) <> "") Then
            whereName += " AND (Format$(TblDtShahanMain.CreateDay,'yyyymmdd') >='" & P_DateFormat2(txtDateSta1.Text, 201) & "')"
            whereName += " AND (Format$(TblDtShahanMain.CreateDay,'yyyymmdd') <='" & P_DateFormat2(txtDateEnd1.Text, 201) & "')"
        End If
        ' Range 2 filters DateEstimate.
        If (Trim(txtDateSta2.Text & Space(1)) <> "") And (Trim(txtDateEnd2.Text & Space(1)) <> "") Then
            whereName += " AND (Format$(TblDtShahanMain.DateEstimate,'yyyymmdd') >='" & P_DateFormat2(txtDateSta2.Text, 201) & "')"
            whereName += " AND (Format$(TblDtShahanMain.DateEstimate,'yyyymmdd') <='" & P_DateFormat2(txtDateEnd2.Text, 201) & "')"
        End If

        ' Range 3 filters DateOrder.
        If (Trim(txtDateSta3.Text & Space(1)) <> "") And (Trim(txtDateEnd3.Text & Space(1)) <> "") Then
            whereName += " AND (Format$(TblDtShahanMain.DateOrder,'yyyymmdd') >='" & P_DateFormat2(txtDateSta3.Text, 201) & "')"
            whereName += " AND (Format$(TblDtShahanMain.DateOrder,'yyyymmdd') <='" & P_DateFormat2(txtDateEnd3.Text, 201) & "')"
        End If
        ' The trimmed input is wrapped in % so it matches anywhere in the column. These fragments
        ' start with AND and no space, which works because each earlier fragment ends in ')' or a
        ' space.
        If Trim(txtSelString1.Text & Space(1)) <> "" Then
            whereName += "AND (TblDtShahanSubSaleCar.ShadaiBango Like '%" & P_GetForDbSetString(Trim(txtSelString1.Text & Space(1))) & "%') "
        End If
        If Trim(txtSelString2.Text & Space(1)) <> "" Then
            ' Name and kind are joined with one space, the same way column 4 displays them, so
            ' text copied from that column still matches. Access '&' treats Null as empty.
            whereName += "AND (TblDtShahanSubSaleCar.CarName & ' ' & TblDtShahanSubSaleCar.CarKindNm Like '%" & P_GetForDbSetString(Trim(txtSelString2.Text & Space(1))) & "%') "
        End If
        If Trim(txtSelString3.Text & Space(1)) <> "" Then
            whereName += "AND (TblDtShahanMain.CutomerName Like '%" & P_GetForDbSetString(Trim(txtSelString3.Text & Space(1))) & "%') "
        End If
        If Trim(txtSelIndex.Text & Space(1)) <> "" Then
            Dim intSelIndex As Integer
            ' The order-number filter is added only for a positive whole number. Text, 0 or
            ' negative input is ignored silently instead of raising an error. The number is
            ' concatenated unquoted because OrderNo is numeric.
            If Integer.TryParse(Trim(txtSelIndex.Text & Space(1)), intSelIndex) AndAlso intSelIndex > 0 Then
                whereName += "AND (TblDtShahanMain.OrderNo = " & intSelIndex & ")"
            End If
        End If

        ' Modes 2 and 3 list only rows with no order date. Mode 4 needs an order date and all four
        ' payment and hand-over dates empty, where trim(x & '') treats Null and blank alike. Mode
        ' 5 needs only an order date. Modes 1, 6 to 11 and 31 add nothing.
        Select Case ObjIntMode
            Case 2, 3   '発注書作成
                whereName += " AND ((TblDtShahanMain.DateOrder = '') OR ( TblDtShahanMain.DateOrder is Null)) "
                'Where条件(入金状況)　追加
            Case 4 '発注書作成
                ' A Null DateOrder also fails this test, because comparisons with Null are never
                ' true.
                whereName += " AND (TblDtShahanMain.DateOrder <> '') "
                ' 入金YES
                whereName += " AND (trim(TblDtShahanMain.DateNyukinComplete & '') = '') "
                ' 現金入金
                whereName += " AND (trim(TblDtShahanMain.DateGenkinNyukin & '') = '') "
                ' 下取り引取り
                whereName += " AND (trim(TblDtShahanMain.DateShitadoriHikitori & '') = '') "
                ' 割賦入金
                whereName += " AND (trim(TblDtShahanMain.DateKapuNyukin & '') = '') "
            Case 5
                whereName += " AND (TblDtShahanMain.DateOrder <> '') "
            Case 6
            Case 7
            Case 8
            Case 9
            Case 10
            Case 11

        End Select

        ' Plate region and plate number searches look at the sold car's columns.
        If Trim(txtNumPlateR.Text & Space(1)) <> "" Then
            whereName += "AND (TblDtShahanSubSaleCar.RikuunKyoku Like '%" & P_GetForDbSetString(Trim(txtNumPlateR.Text & Space(1))) & "%') "
        End If

        If Trim(txtNumPlate4N.Text & Space(1)) <> "" Then
            whereName += "AND (TblDtShahanSubSaleCar.NumPlateNum2 Like '%" & P_GetForDbSetString(Trim(txtNumPlate4N.Text & Space(1))) & "%') "
        End If


        ' This trailing space keeps the WHERE text apart from ORDER BY.
        whereName += Space(1)

        'ＳＱＬ文設定
        ObjNowSqlString = selectName & fromName & whereName & orderByName

        ' Only this function stores the WHERE part by itself in ObjStrWhere. P_FormSetShitadori
        ' leaves it unchanged.
        ObjStrWhere = whereName

        ' The reader is opened before the Try, so an error in the SQL reaches the caller and is
        ' not shown by the message box below.
        Ocm00 = New OleDbCommand(ObjNowSqlString, PubCnDat)
        Ord00 = Ocm00.ExecuteReader

        Try
            db_kns = 0                              '変数初期化
            ' The grid is emptied first and then grows one row per record. Record n goes to row
            ' n-1, and column 0 is left for the select button.
            IntSetRow = 0                           '行数初期化

            '-- 前のスプレッド情報クリア
            Me.FpSpread1.Sheets(0).RowCount = IntSetRow
            While Ord00.Read
                'データセット
                IntSetRow = IntSetRow + 1                           '行数インクリメント
                Me.FpSpread1.Sheets(0).RowCount = IntSetRow          'スプレッドの行数変更
                ' 受注№
                Me.FpSpread1.Sheets(0).Cells(IntSetRow - 1, 1).Value = Ord00.Item("OrderNo").ToString & ""

                Me.FpSpread1.Sheets(0).Cells(IntSetRow - 1, 2).Value = Ord00.Item("ShadaiBango").ToString & ""

                ' The plate parts are joined with no separators.
                Me.FpSpread1.Sheets(0).Cells(IntSetRow - 1, 3).Value = Ord00.Item("RikuunKyoku").ToString & _
                                                                     Ord00.Item("NumPlateNum1").ToString & _
                                                                     Ord00.Item("NumPlateKigo").ToString & _
                                                                     Ord00.Item("NumPlateNum2").ToString & _
                                                                    ""


                Me.FpSpread1.Sheets(0).Cells(IntSetRow - 1, 4).Value = Ord00.Item("CarName").ToString & Space(1) & Ord00.Item("CarKindNm").ToString & ""

                Me.FpSpread1.Sheets(0).Cells(IntSetRow - 1, 5).Value = Ord00.Item("CutomerName").ToString & ""

                ' The amount is shown only when both values are numeric. For example, 1000000 and
                ' 100000 show "1,100,000" and add 1100000 to db_kns. Otherwise the cell shows "0"
                ' and nothing is added to the total.
                If IsNumeric(Trim(Ord00.Item("All_TotalKin").ToString & "")) And IsNumeric(Trim(Ord00.Item("TaxTotalKin").ToString & "")) Then
                    Me.FpSpread1.Sheets(0).Cells(IntSetRow - 1, 6).Value = _
                          P_NumFormatVB(CStr(CDbl(Ord00.Item("All_TotalKin").ToString()) + CDbl(Ord00.Item("TaxTotalKin").ToString())), "#,##0")

                    db_kns = db_kns + CDbl(Ord00.Item("All_TotalKin").ToString()) + CDbl(Ord00.Item("TaxTotalKin").ToString())
                Else
                    Me.FpSpread1.Sheets(0).Cells(IntSetRow - 1, 6).Value = "0"
                End If
                ' Dates go through P_DateFormat2 mode 0, the same format the date text boxes get
                ' on Leave.
                Me.FpSpread1.Sheets(0).Cells(IntSetRow - 1, 7).Value = P_DateFormat2(Ord00.Item("DateEstimate").ToString() & "", 0)           'VsDate #2017/03/23
                Me.FpSpread1.Sheets(0).Cells(IntSetRow - 1, 8).Value = P_DateFormat2(Ord00.Item("DateOrder").ToString() & "", 0)              'VsDate #2017/03/23
                Me.FpSpread1.Sheets(0).Cells(IntSetRow - 1, 9).Value = P_DateFormat2(Ord00.Item("CreateDay").ToString() & "", 0)              'VsDate #2017/03/23

                ' Trade-in name and kind are joined with a space like column 4.
                Me.FpSpread1.Sheets(0).Cells(IntSetRow - 1, 10).Value = Ord00.Item("ShitadoriCarName").ToString & Space(1) & Ord00.Item("ShitadoriCarKindNm").ToString & ""
                Me.FpSpread1.ActiveSheet.Cells(IntSetRow - 1, 11).Value = P_DateFormat2(Ord00.Item("DateNyukinComplete").ToString() & "", 0)    'VsDate #2017/03/23
                Me.FpSpread1.ActiveSheet.Cells(IntSetRow - 1, 12).Value = P_DateFormat2(Ord00.Item("DateGenkinNyukin").ToString() & "", 0)     'VsDate #2017/03/23
                Me.FpSpread1.ActiveSheet.Cells(IntSetRow - 1, 13).Value = P_DateFormat2(Ord00.Item("DateShitadoriHikitori").ToString() & "", 0)    'VsDate #2017/03/23
                Me.FpSpread1.ActiveSheet.Cells(IntSetRow - 1, 14).Value = P_DateFormat2(Ord00.Item("DateKapuNyukin").ToString() & "", 0)     'VsDate #2017/03/23

            End While

        Catch ex As Exception
            ' On a read error the rows filled so far stay on screen, and their count is still
            ' returned.
            S_MsgBox(ex.Message.ToString & vbCrLf & "P_FormSet", "S", 1)
        End Try

        '戻り値取得(スプレッド行数)
        P_FormSet = IntSetRow

        ' The reader is closed before the next query runs on the same connection.
        Ord00.Close()
        Ocm00.Dispose()

        ' The footer shows the row count and the sum of the amounts that were added.
        Me.lblInfo.Text = IntSetRow & " 件表示中  " & "合計額=" & _
                P_NumFormatVB(CStr(db_kns), "#,##0")

        lblInfo.ForeColor = Color.Blue


    End Function
    '------------------------------------------------------------------------------------
    '   [機能]初期表示処理  下取用
    '------------------------------------------------------------------------------------
    Private Function P_FormSetShitadori() As Integer
        ' Uses the same date, order-number and mode filters as P_FormSet, but the text and plate
        ' searches and the grid columns use the trade-in fields in TblDtShahanSubNotes. It fills
        ' columns 1 to 10 for the S_SpdInitShitadori layout, computes no total and does not update
        ' lblInfo.
        Dim Ocm00 As OleDbCommand

        Dim Ord00 As OleDbDataReader

        Dim IntSetRow As Integer                    'スプレッド行数

        P_FormSetShitadori = 0

        ' SQL 作成
        Dim selectName As String = "SELECT "
        selectName &= "TblDtShahanMain.OrderNo, "                    'Int32
        selectName &= "TblDtShahanMain.DateEstimate, "               'DateTiem
        selectName &= "TblDtShahanMain.DateOrder, "                  'DateTiem
        selectName &= "TblDtShahanMain.CreateDay, "                  'DateTiem
        selectName &= "TblDtShahanMain.CutomerName, "                'Nvarchar(60)
        selectName &= "TblDtShahanMain.CustomerCd, "                 'Nvarchar(14)
        selectName &= "TblDtShahanSubNotes.ShitadoriCarName, "       'Nvarchar(40)
        selectName &= "TblDtShahanSubNotes.ShitadoriCarKindNm, "     'Nvarchar(40)
        selectName &= "TblDtShahanSubNotes.ShitadoriShadaiBango, "   'Nvarchar(20)
        selectName &= "TblDtShahanSubNotes.ShitadoriRikuunKyoku, "   'Nvarchar(40)
        selectName &= "TblDtShahanSubNotes.ShitadoriNumPlateNum1, "  'Nvarchar(10)
        selectName &= "TblDtShahanSubNotes.ShitadoriNumPlateKigo, "  'Nvarchar(10)
        selectName &= "TblDtShahanSubNotes.ShitadoriNumPlateNum2, "  'Nvarchar(6)
        selectName &= "TblDtShahanSubNotes.ShitadoriShoyushaNm, "    'Nvarchar(60)
        selectName &= "TblDtShahanSubNotes.ShitadoriShiyoshaNm "     'Nvarchar(60)

        ' With a single join no parentheses are needed. Sale-car columns are not read here.
        Dim fromName As String = "FROM TblDtShahanMain "
        fromName &= "LEFT JOIN TblDtShahanSubNotes ON "
        fromName &= "TblDtShahanMain.OrderNo = TblDtShahanSubNotes.OrderNo "

        Dim orderByName As String = "ORDER BY TblDtShahanMain.OrderNo Desc ;"
        Dim whereName As String = "WHERE(TblDtShahanMain.DeleteFlg='0')"

        If (Trim(txtDateSta1.Text & Space(1)) <> "") And (Trim(txtDateEnd1.Text & Space(1)) <> "") Then
            whereName += " AND (Format$(TblDtShahanMain.CreateDay,'yyyymmdd') >='" & P_DateFormat2(txtDateSta1.Text, 201) & "')"
            whereName += " AND (Format$(TblDtShahanMain.CreateDay,'yyyymmdd') <='" & P_DateFormat2(txtDateEnd1.Text, 201) & "')"
        End If
        If (Trim(txtDateSta2.Text & Space(1)) <> "") And (Trim(txtDateEnd2.Text & Space(1)) <> "") Then
            whereName += " AND (Format$(TblDtShahanMain.DateEstimate,'yyyymmdd') >='" & P_DateFormat2(txtDateSta2.Text, 201) & "')"
            whereName += " AND (Format$(TblDtShahanMain.DateEstimate,'yyyymmdd') <='" & P_DateFormat2(txtDateEnd2.Text, 201) & "')"
        End If

        If (Trim(txtDateSta3.Text & Space(1)) <> "") And (Trim(txtDateEnd3.Text & Space(1)) <> "") Then
            whereName += " AND (Format$(TblDtShahanMain.DateOrder,'yyyymmdd') >='" & P_DateFormat2(txtDateSta3.Text, 201) & "')"
            whereName += " AND (Format$(TblDtShahanMain.DateOrder,'yyyymmdd') <='" & P_DateFormat2(txtDateEnd3.Text, 201) & "')"
        End If
        ' The search boxes reuse the same inputs as P_FormSet, but here they match the trade-in
        ' frame number, name, region and plate number.
        If Trim(txtSelString1.Text & Space(1)) <> "" Then
            whereName += "AND (TblDtShahanSubNotes.ShitadoriShadaiBango Like '%" & P_GetForDbSetString(Trim(txtSelString1.Text & Space(1))) & "%') "
        End If
        If Trim(txtSelString2.Text & Space(1)) <> "" Then
            whereName += "AND (TblDtShahanSubNotes.ShitadoriCarName & ' ' & TblDtShahanSubNotes.ShitadoriCarKindNm Like '%" & P_GetForDbSetString(Trim(txtSelString2.Text & Space(1))) & "%') "
        End If
        If Trim(txtSelString3.Text & Space(1)) <> "" Then
            whereName += "AND (TblDtShahanMain.CutomerName Like '%" & P_GetForDbSetString(Trim(txtSelString3.Text & Space(1))) & "%') "
        End If
        If Trim(txtSelIndex.Text & Space(1)) <> "" Then
            Dim intSelIndex As Integer
            If Integer.TryParse(Trim(txtSelIndex.Text & Space(1)), intSelIndex) AndAlso intSelIndex > 0 Then
                whereName += "AND (TblDtShahanMain.OrderNo = " & intSelIndex & ")"
            End If
        End If

        ' In this function mode 4 only requires an order date, without the payment-date checks
        ' that P_FormSet adds.
        Select Case ObjIntMode
            Case 2, 3   '発注書作成
                whereName += " AND ((TblDtShahanMain.DateOrder = '') OR ( TblDtShahanMain.DateOrder is Null)) "
            Case 4
                whereName += " AND (TblDtShahanMain.DateOrder <> '') "
            Case 5
                whereName += " AND (TblDtShahanMain.DateOrder <> '') "
            Case 11
            Case 21
                ' For mode 21 a row needs a non-empty trade-in name or kind. Orders with no notes
                ' row get Nulls from the LEFT JOIN and fail both groups, so only orders with a
                ' trade-in car are listed.
                whereName += " AND ((TblDtShahanSubNotes.ShitadoriCarName <> '') "
                whereName += "  OR  (TblDtShahanSubNotes.ShitadoriCarKindNm <> '')) "
                whereName += " AND ((TblDtShahanSubNotes.ShitadoriCarName Is Not Null) "
                whereName += "  OR  (TblDtShahanSubNotes.ShitadoriCarKindNm Is Not Null)) "
        End Select

        If Trim(txtNumPlateR.Text & Space(1)) <> "" Then
            whereName += "AND (TblDtShahanSubNotes.ShitadoriRikuunKyoku Like '%" & P_GetForDbSetString(Trim(txtNumPlateR.Text & Space(1))) & "%') "
        End If

        If Trim(txtNumPlate4N.Text & Space(1)) <> "" Then
            whereName += "AND (TblDtShahanSubNotes.ShitadoriNumPlateNum2 Like '%" & P_GetForDbSetString(Trim(txtNumPlate4N.Text & Space(1))) & "%') "
        End If

        whereName += Space(1)

        'ＳＱＬ文設定
        ObjNowSqlString = selectName & fromName & whereName & orderByName

        Ocm00 = New OleDbCommand(ObjNowSqlString, PubCnDat)
        Ord00 = Ocm00.ExecuteReader

        Try

            IntSetRow = 0                           '行数初期化


            '-- 前のスプレッド情報クリア
            Me.FpSpread1.Sheets(0).RowCount = IntSetRow

            While Ord00.Read

                IntSetRow = IntSetRow + 1                           '行数インクリメント
                Me.FpSpread1.Sheets(0).RowCount = IntSetRow          'スプレッドの行数変更

                ' Here the column order differs from P_FormSet: frame number in 2, car in 3, plate
                ' in 4, owner and user in 6 and 7, then the order, estimate and creation dates in
                ' 8 to 10.
                Me.FpSpread1.Sheets(0).Cells(IntSetRow - 1, 1).Value = Ord00.Item("OrderNo").ToString & ""
                Me.FpSpread1.Sheets(0).Cells(IntSetRow - 1, 2).Value = Ord00.Item("ShitadoriShadaiBango").ToString & ""

                Me.FpSpread1.Sheets(0).Cells(IntSetRow - 1, 3).Value = Ord00.Item("ShitadoriCarName").ToString & Space(1) & Ord00.Item("ShitadoriCarKindNm").ToString & ""
                Me.FpSpread1.Sheets(0).Cells(IntSetRow - 1, 4).Value = Ord00.Item("ShitadoriRikuunKyoku").ToString & _
                                                                         Ord00.Item("ShitadoriNumPlateNum1").ToString & _
                                                                         Ord00.Item("ShitadoriNumPlateKigo").ToString & _
                                                                         Ord00.Item("ShitadoriNumPlateNum2").ToString & _
                                                                         ""
                Me.FpSpread1.Sheets(0).Cells(IntSetRow - 1, 5).Value = Ord00.Item("CutomerName").ToString & ""
                Me.FpSpread1.Sheets(0).Cells(IntSetRow - 1, 6).Value = Ord00.Item("ShitadoriShoyushaNm").ToString & ""
                Me.FpSpread1.Sheets(0).Cells(IntSetRow - 1, 7).Value = Ord00.Item("ShitadoriShiyoshaNm").ToString & ""
                Me.FpSpread1.Sheets(0).Cells(IntSetRow - 1, 6).Value = Ord00.Item("ShitadoriShoyushaNm").ToString & ""
                Me.FpSpread1.Sheets(0).Cells(IntSetRow - 1, 8).Value = P_DateFormat2(Ord00.Item("DateOrder").ToString() & "", 0)   'VsDate #2017/03/23
                Me.FpSpread1.Sheets(0).Cells(IntSetRow - 1, 9).Value = P_DateFormat2(Ord00.Item("DateEstimate").ToString() & "", 0)  'VsDate #2017/03/23
                Me.FpSpread1.Sheets(0).Cells(IntSetRow - 1, 10).Value = P_DateFormat2(Ord00.Item("CreateDay").ToString() & "", 0)   'VsDate #2017/03/23

            End While

        Catch ex As Exception
            S_MsgBox(ex.Message.ToString & vbCrLf & "P_FormSet", "S", 1)
        End Try

        '戻り値取得(スプレッド行数)
        P_FormSetShitadori = IntSetRow

        Ord00.Close()
        Ocm00.Dispose()

    End Function

    '------------------------------------------------------------------------------------
    '　クリア処理
    Private Sub S_FormClear()

        ' Clears only the search inputs and leaves the grid alone. Load calls this before it
        ' writes the default date ranges, so those defaults are kept.
        txtDateSta1.Text = ""
        txtDateEnd1.Text = ""
        txtDateSta2.Text = ""
        txtDateEnd2.Text = ""
        txtDateSta3.Text = ""
        txtDateEnd3.Text = ""
        txtSelString1.Text = ""
        txtSelString2.Text = ""
        txtSelString3.Text = ""
        txtSelIndex.Text = ""
        txtNumPlateR.Text = ""
        txtNumPlate4N.Text = ""
 
    End Sub
    ''' <summary>
    ''' Stores the order number from column 1 of the chosen row in PubStrSelectIndex1, then leaves
    ''' by mode. Modes 3, 4 and 11 hide this form and open faMain directly. Modes 1, 2 and 31 set
    ''' the flag and close, so FormClosed opens faMain. Any other mode closes with the flag False,
    ''' and FormClosed shows the menu instead.
    ''' </summary>
    Private Sub S_Selected(ByVal InIntRow As Integer)

        'オープン後正常に閉じたか
        ObjBlnCloseAgterOpenMainform = False

        '選択された№をキープ
        PubStrSelectIndex1 = _
          CStr(Me.FpSpread1.ActiveSheet.Cells(InIntRow, 1).Value)

        '指定モードのとき
        If ObjIntMode = 1 Or ObjIntMode = 2 Or ObjIntMode = 3 Or ObjIntMode = 4 Or ObjIntMode = 11 Or ObjIntMode = 31 Then
            '指定モードのとき
            If ObjIntMode = 3 Or ObjIntMode = 4 Or ObjIntMode = 11 Then
                '２重に開かないため
                '発注書作成選択時は開くときに閉じる

                'コントロールフラグ２セット（再表示モード）
                PubIntCtrl002 = ObjIntMode

                'オープン後正常に閉じたか
                ObjBlnCloseAgterOpenMainform = False

                'スプレッド初期化
                S_SpdInit()

                'データ表示画面起動
                Me.Hide()
                ' ShowDialog blocks until faMain closes. The grid was reset first, so the list is
                ' empty when control returns.
                My.Forms.faMain.ShowDialog()
                My.Forms.faMain.Activate()

            Else
                'オープン後正常に閉じたか
                ObjBlnCloseAgterOpenMainform = True

                ' Closing raises FormClosed, which sees the flag True, maps mode 1 back to 0 and
                ' opens faMain.
                Me.Close()
            End If
        Else
            '起動元プログラム（非表示を表示に変更）
            Me.Close()
        End If

    End Sub


End Class
