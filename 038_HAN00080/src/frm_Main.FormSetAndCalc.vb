' Loads one customer's current billing summary and customer details into the header controls, then
' fills FpSpread1 with that customer's non-deleted payment rows, newest first, and keeps the
' running totals in step with the edit fields. PubIntProductOfKind = 2 selects the Han tables; any
' other value selects the CP8 tables. P_FormSet calls P_FormSetGrid, which ends by calling
' S_ReCalc. Selecting a grid row copies it into the edit fields through P_FormSetSelected.
' P_DataCheck validates those fields and recalculates. Grid column 15 (the added flag) and the
' edit-row key held in lblBlcNo, lblNyukinDay and lblKasanFlg are the state these methods share.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports System.Data.OleDb

Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtTel_InSideNo As System.Windows.Forms.TextBox
    Friend WithEvents txtTel_FaxNo As System.Windows.Forms.TextBox
    Friend WithEvents txtTelNo As System.Windows.Forms.TextBox
    Friend WithEvents txtKbnCustomer As System.Windows.Forms.TextBox
    Friend WithEvents txtKbnTraide As System.Windows.Forms.TextBox
    Friend WithEvents txtPostNo As System.Windows.Forms.TextBox
    Friend WithEvents txtCutomerName As System.Windows.Forms.TextBox
    Friend WithEvents txtNotesSecret As System.Windows.Forms.TextBox
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Written only by S_ReCalc: the sum of the counted balances, and the billed amount minus that
    ''' sum.
    ''' </summary>
    Friend WithEvents lblNyukinTotalTemp As System.Windows.Forms.Label
    Friend WithEvents lblZanTotalTemp As System.Windows.Forms.Label
    Friend WithEvents txtTel_CellNo As System.Windows.Forms.TextBox
    Friend WithEvents txtBillKubun As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Filled from KonkaiBillDay by P_FormSet; the amount labels below come from the same
    ''' receivables row.
    ''' </summary>
    Friend WithEvents lblDatePrintSeikyusho As System.Windows.Forms.Label
    Friend WithEvents lblOkaiageKin As System.Windows.Forms.Label
    Friend WithEvents lblKurikoshiKin As System.Windows.Forms.Label
    Friend WithEvents lblNukinKin As System.Windows.Forms.Label
    Friend WithEvents lblMaeSeikyuKin As System.Windows.Forms.Label
    ''' <summary>
    ''' S_ReCalc reads this label back as the base amount for the remaining balance, so its
    ''' formatted text must stay numeric.
    ''' </summary>
    Friend WithEvents lblSeikyuKin As System.Windows.Forms.Label

    ' 変数

    '----------------------------------------------------------------------------------------
    ' 機能：顧客情報を取得してフォームにセットする関数
    ' 引数：InStrIndex : 顧客CD
    ' 戻値：True   : 該当データ有り
    '       False  : 該当データ無し
    ' 備考：
    '----------------------------------------------------------------------------------------
    Private Function P_FormSet(ByVal InStrIndex As String) As Boolean
        Dim RsDtUrikakeSub As OleDbDataReader               ' データリーダーオブジェクト
        Dim CmdDtUrikakeSub As OleDbCommand                 ' データオブジェクト
        Dim StrSql As String
        Dim StrFrom As String
        Dim StrWhere As String
        Dim StrOrder As String
        Dim StrJoin As String
        Dim TblMfUkeire As String
        '
        Dim Errflg As Boolean
        Dim IntCount As Integer
        '
        Errflg = True
        ' The result stays False unless a row is read without an exception, and becomes True only
        ' after the grid has been loaded.
        P_FormSet = False
        'フォームへのデータセット
        If PubIntProductOfKind = 2 Then
            ' The receivables table name is spliced into the select list, the join and the filter,
            ' so all three always refer to the same table.
            TblMfUkeire = "TblDtUrikakeDataHan"
        Else
            TblMfUkeire = "TblDtUrikakeDataCP8"
        End If

        ' Selects every column of the receivables row plus customer master columns. Because of the
        ' LEFT JOIN, a receivables row with no matching master still returns, and its customer
        ' fields read as DBNull, whose ToString is an empty string.
        StrJoin = "SELECT " & TblMfUkeire & ".*, "
        StrJoin = StrJoin & "TblMfCustomer.KbnTraide, "                 ' 取引区分
        StrJoin = StrJoin & "TblMfCustomer.KbnCustomer, "               ' 顧客区分
        StrJoin = StrJoin & "TblMfCustomer.BillKubun, "                 ' 請求書区分
        StrJoin = StrJoin & "TblMfCustomer.CutomerName, "               ' 氏名・法人名
        StrJoin = StrJoin & "TblMfCustomer.CustomerGroupName, "         ' グループ名
        StrJoin = StrJoin & "TblMfCustomer.CustomerStaffName, "         ' 担当者名
        StrJoin = StrJoin & "TblMfCustomer.CityCd, "                    ' 市町村ＣＤ
        StrJoin = StrJoin & "TblMfCustomer.PostNo, "                    ' 郵便番号
        StrJoin = StrJoin & "TblMfCustomer.ChoikiName, "                ' 町域名
        StrJoin = StrJoin & "TblMfCustomer.Banchi, "                    ' 番地
        StrJoin = StrJoin & "TblMfCustomer.BuillName, "                 ' ビル名
        StrJoin = StrJoin & "TblMfCustomer.RoomNo, "                    ' 部屋
        StrJoin = StrJoin & "TblMfCustomer.TelNo, "                     ' 屋外Tel
        StrJoin = StrJoin & "TblMfCustomer.Tel_InSideNo, "              ' 屋内Tel
        StrJoin = StrJoin & "TblMfCustomer.Tel_CellNo, "                ' 携帯
        StrJoin = StrJoin & "TblMfCustomer.Tel_FaxNo, "                 ' FAX
        StrJoin = StrJoin & "TblMfCustomer.Tel_CellNo, "                ' 携帯
        StrJoin = StrJoin & "TblMfCustomer.Notes, "                     ' 備考
        StrJoin = StrJoin & "TblMfCustomer.NotesSecret "                ' 備考
        '
        StrFrom = "FROM " & TblMfUkeire & " LEFT JOIN TblMfCustomer ON "
        StrFrom = StrFrom & TblMfUkeire & ".CustomerCd = TblMfCustomer.CustomerCd "
        '
        StrWhere = "WHERE (" & TblMfUkeire & ".DeleteFlg= '0') AND (" & TblMfUkeire & ".CustomerCd=?) "
        ' There is no ORDER BY, so if several non-deleted rows share the customer code, only the
        ' first one the provider returns is shown.
        StrOrder = ";"
        '
        StrSql = StrJoin & StrFrom & StrWhere & StrOrder
        '
        CmdDtUrikakeSub = New OleDbCommand(StrSql, PubCnDat)
        ' OleDb binds ? placeholders by position, so the parameter name is ignored and only the
        ' order of Add calls matters.
        CmdDtUrikakeSub.Parameters.AddWithValue("@CustomerCd", InStrIndex)
        ' ExecuteReader sits outside the Try, so a failing query propagates to the caller without
        ' the message box.
        RsDtUrikakeSub = CmdDtUrikakeSub.ExecuteReader
        '
        Errflg = True
        '
        Try
            RsDtUrikakeSub.Read()
            If RsDtUrikakeSub.HasRows = True Then
                '  ヘッダー部分セット
                txtCustomerCd.Text = InStrIndex
                txtKbnTraide.Text = P_GetTransCommonKbnTraide(RsDtUrikakeSub("KbnTraide").ToString, 0)                              ' 取引区分
                txtKbnCustomer.Text = P_GetTransCommonKbnCustomer(RsDtUrikakeSub("KbnCustomer").ToString, 0)                          ' 顧客区分
                txtBillKubun.Text = P_GetTransCommonBillKubun(RsDtUrikakeSub("BillKubun").ToString, 0)                              ' 請求書区分
                txtCutomerName.Text = RsDtUrikakeSub("CutomerName").ToString                                                        ' 顧客氏名
                ' A space is appended before Trim so a blank group name is skipped. A non-blank
                ' one goes on its own line: name "A" with group "B" gives "A", CRLF, "B".
                If Trim(RsDtUrikakeSub("CustomerGroupName").ToString & Space(1)) <> "" Then                                         ' グループ名
                    txtCutomerName.Text = txtCutomerName.Text & Chr(13) & Chr(10) & RsDtUrikakeSub("CustomerGroupName").ToString
                End If
                If Trim(RsDtUrikakeSub("CustomerStaffName").ToString & Space(1)) <> "" Then                                         ' 担当者名
                    txtCutomerName.Text = txtCutomerName.Text & Chr(13) & Chr(10) & RsDtUrikakeSub("CustomerStaffName").ToString
                End If
                txtPostNo.Text = P_GetPostNoFormat(RsDtUrikakeSub("PostNo").ToString)                                               ' 郵便番号
                ' The address parts are joined with no separators, starting with the city name
                ' translated from CityCd.
                txtAddress.Text = P_GetTransCity(RsDtUrikakeSub("CityCd").ToString, 0) _
                    & RsDtUrikakeSub("ChoikiName").ToString _
                    & RsDtUrikakeSub("Banchi").ToString _
                    & RsDtUrikakeSub("BuillName").ToString _
                    & RsDtUrikakeSub("RoomNo").ToString                                                                             ' 住所
                txtTelNo.Text = RsDtUrikakeSub("TelNo").ToString & ""                                                               ' TEL
                txtTel_InSideNo.Text = RsDtUrikakeSub("Tel_InSideNo").ToString & ""                                                 ' 屋内TEL
                txtTel_FaxNo.Text = RsDtUrikakeSub("Tel_FaxNo").ToString                                                            ' FAX
                txtTel_CellNo.Text = RsDtUrikakeSub("Tel_CellNo").ToString                                                          ' 携帯
                txtNotes.Text = RsDtUrikakeSub("Notes").ToString                                                                    ' 備考
                txtNotesSecret.Text = RsDtUrikakeSub("NotesSecret").ToString                                                        ' 取扱注意
                '
                lblDatePrintSeikyusho.Text = RsDtUrikakeSub("KonkaiBillDay").ToString                                               ' 請求日
                ' Each amount is passed as text with the pattern #,##0, which shows thousands
                ' separators and no decimals.
                lblMaeSeikyuKin.Text = P_NumFormatVB(RsDtUrikakeSub("KonkaiMaeSeikyuKin").ToString, "#,##0")                        ' 前回請求額
                lblNukinKin.Text = P_NumFormatVB(RsDtUrikakeSub("KonkaiNukinKin").ToString, "#,##0")                                ' 入金額
                lblKurikoshiKin.Text = P_NumFormatVB(RsDtUrikakeSub("KonkaiKurikoshiKin").ToString, "#,##0")                        ' 繰越額
                lblOkaiageKin.Text = P_NumFormatVB(RsDtUrikakeSub("KonkaiOkaiageKin").ToString, "#,##0")                            ' お買上額
                lblSeikyuKin.Text = P_NumFormatVB(RsDtUrikakeSub("KonkaiSeikyuKin").ToString, "#,##0")                              ' 請求額
                '
                Errflg = False
                '
            End If
        Catch ex As Exception
            ' On any error the SQL text is shown for diagnosis, and Errflg stays True, so the grid
            ' is not loaded and the function returns False.
            S_MsgBox(ex.Message.ToString & vbCrLf & _
                     "SQL=" & StrSql & vbCrLf & _
                     "P_FormSet ERR", "S", 1)
            '
            Errflg = True
            '
        End Try
        '
        RsDtUrikakeSub.Close()
        ' The reader is closed before P_FormSetGrid opens its own reader on the same PubCnDat
        ' connection.
        CmdDtUrikakeSub.Dispose()
        '
        If Errflg = False Then
            'グリッド
            IntCount = P_FormSetGrid(InStrIndex)
            ' True is returned even when the payment grid ends up with zero rows, because the row
            ' count is not checked.
            P_FormSet = True                                                                                                        ' データ有り
        End If
        '
    End Function

    '----------------------------------------------------------------------------------------
    ' 機能：入金明細を取得してグリッドにセットする関数
    ' 引数：InStrIndex : 顧客CD
    ' 戻値：件数
    ' 備考：
    '----------------------------------------------------------------------------------------
    Private Function P_FormSetGrid(ByVal InStrIndex As String) As Integer
        Dim RsDtUrikakeSub As OleDbDataReader               ' データリーダーオブジェクト
        Dim CmdDtUrikakeSub As OleDbCommand                 ' データオブジェクト
        Dim StrSql As String
        Dim StrFrom As String
        Dim StrWhere As String
        Dim StrOrder As String
        Dim StrJoin As String
        Dim IntCount As Integer
        Dim TblDtUrikakeNyukin As String
        '
        P_FormSetGrid = 0
        If PubIntProductOfKind = 2 Then
            TblDtUrikakeNyukin = "TblDtUrikakeNyukinHan"
        Else
            TblDtUrikakeNyukin = "TblDtUrikakeNyukinCP8"
        End If
        '
        StrJoin = "SELECT * "
        StrFrom = "FROM " & TblDtUrikakeNyukin & " "
        ' Column names can stay unqualified here because only one table is queried.
        StrWhere = "WHERE (DeleteFlg= '0') AND (CustomerCd=?) "
        ' Sorts by newest payment day, then by highest slip number within a day, so row 0 is
        ' always the latest entry.
        StrOrder = "ORDER BY "
        StrOrder = StrOrder & TblDtUrikakeNyukin & ".NyukinDay DESC, "
        StrOrder = StrOrder & TblDtUrikakeNyukin & ".BlcNo DESC "
        StrSql = StrJoin & StrFrom & StrWhere & StrOrder
        CmdDtUrikakeSub = New OleDbCommand(StrSql, PubCnDat)
        CmdDtUrikakeSub.Parameters.AddWithValue("@CustomerCd", InStrIndex)
        ' As in P_FormSet, a failure here escapes the Try below.
        RsDtUrikakeSub = CmdDtUrikakeSub.ExecuteReader
        '
        Try
            IntCount = 0
            ' Resetting RowCount to 0 drops the previous customer's rows before loading.
            FpSpread1.ActiveSheet.RowCount = IntCount
            '
            Do While RsDtUrikakeSub.Read()
                IntCount = IntCount + 1
                ' The sheet grows by one row per record, and IntCount - 1 addresses the row just
                ' added. Columns 1 to 9 are shown; 10 to 19 hold the customer code, audit fields,
                ' flags and raw codes.
                FpSpread1.ActiveSheet.RowCount = IntCount
                FpSpread1.ActiveSheet.Cells(IntCount - 1, 1).Value = P_DateFormatFrmYYYYMMDD(RsDtUrikakeSub("NyukinDay").ToString) & ""
                FpSpread1.ActiveSheet.Cells(IntCount - 1, 2).Value = RsDtUrikakeSub("BlcNo").ToString                                      ' 伝票№
                FpSpread1.ActiveSheet.Cells(IntCount - 1, 3).Value = P_NumFormatVB(RsDtUrikakeSub("NyukinGaku").ToString & "", "#,##0")    ' 入金額
                ' Columns 4 and 6 hold display names. The raw codes go into 18 and 19 so
                ' P_FormSetSelected can select combo entries by code.
                FpSpread1.ActiveSheet.Cells(IntCount - 1, 4).Value = P_TransComboConst_NyukinKbnOnlyN(Trim(RsDtUrikakeSub("YobiTxt2").ToString & Space(1)))      ' 入金区分
                FpSpread1.ActiveSheet.Cells(IntCount - 1, 5).Value = P_NumFormatVB(RsDtUrikakeSub("JishaFutanKin").ToString & "", "#,##0") ' 調整額
                FpSpread1.ActiveSheet.Cells(IntCount - 1, 6).Value = P_TransComboConst_SonkinKbn(Trim(RsDtUrikakeSub("JishaFutanKbn").ToString & Space(1)))    ' 調整事由
                FpSpread1.ActiveSheet.Cells(IntCount - 1, 7).Value = P_NumFormatVB(RsDtUrikakeSub("TotalKin").ToString & "", "#,##0")      ' 残高（計）
                FpSpread1.ActiveSheet.Cells(IntCount - 1, 8).Value = Trim(RsDtUrikakeSub("YobiTxt1").ToString & "")                        ' 備考
                ' Only the exact text "0" counts as not yet added. Any other value, including an
                ' empty or null KasanFlg, shows the blue locked status.
                If RsDtUrikakeSub("KasanFlg").ToString = "0" Then
                    FpSpread1.ActiveSheet.Cells(IntCount - 1, 9).Value = ""                                                                 ' 加算ステータス
                Else
                    FpSpread1.ActiveSheet.Cells(IntCount - 1, 9).Value = "加算済（変更できません）"                                          ' 加算ステータス
                    FpSpread1.ActiveSheet.Cells(IntCount - 1, 9).ForeColor = Color.Blue
                End If

                '
                FpSpread1.ActiveSheet.Cells(IntCount - 1, 10).Value = InStrIndex
                ' The audit columns keep the stored text as read, with no formatting.
                FpSpread1.ActiveSheet.Cells(IntCount - 1, 11).Value = RsDtUrikakeSub("UpdateDay").ToString
                FpSpread1.ActiveSheet.Cells(IntCount - 1, 12).Value = RsDtUrikakeSub("UpdateUser").ToString
                FpSpread1.ActiveSheet.Cells(IntCount - 1, 13).Value = RsDtUrikakeSub("CreateDay").ToString
                FpSpread1.ActiveSheet.Cells(IntCount - 1, 14).Value = RsDtUrikakeSub("CreateUser").ToString
                '
                FpSpread1.ActiveSheet.Cells(IntCount - 1, 15).Value = RsDtUrikakeSub("KasanFlg").ToString
                FpSpread1.ActiveSheet.Cells(IntCount - 1, 16).Value = RsDtUrikakeSub("KasanBillYYYY").ToString
                FpSpread1.ActiveSheet.Cells(IntCount - 1, 17).Value = RsDtUrikakeSub("KasanBillMM").ToString
                ' この時点でのコンボ・他マスタデータをセットする
                FpSpread1.ActiveSheet.Cells(IntCount - 1, 18).Value = Trim(RsDtUrikakeSub("YobiTxt2").ToString & Space(1))
                FpSpread1.ActiveSheet.Cells(IntCount - 1, 19).Value = Trim(RsDtUrikakeSub("JishaFutanKbn").ToString & Space(1))
            Loop
        Catch ex As Exception
            ' On an error, the rows loaded so far stay in the sheet, and the returned count covers
            ' only those rows.
            S_MsgBox(ex.Message.ToString + vbCrLf + _
                      "P_FormSetGrid ERR", "S", 1)
        End Try
        '
        RsDtUrikakeSub.Close()
        CmdDtUrikakeSub.Dispose()
        '
        Call S_ReCalc()
        ' S_ReCalc runs after the sheet is filled, even after an error, so the totals match
        ' whatever rows are shown.
        P_FormSetGrid = IntCount
    End Function


    'グリッドから入力欄にデータセット
    Private Sub S_SelectedGrid(ByVal InIntRow As Integer)
        ' The result is ignored because both branches are empty.
        If P_FormSetSelected(InIntRow) = True Then
        Else
        End If
    End Sub

    '----------------------------------------------------------------------------------------
    ' 機能：グリッドの選択行を入力欄にセットする関数
    ' 引数：InIntRow : 行
    ' 戻値：True   : セット完了
    ' 備考：
    '----------------------------------------------------------------------------------------
    Private Function P_FormSetSelected(ByVal InIntRow As Integer) As Boolean
        Dim Errflg As Boolean
        '
        Errflg = True
        P_FormSetSelected = False
        '
        lblBlcNo.Text = FpSpread1.ActiveSheet.Cells(InIntRow, 2).Value
        lblNyukinDay.Text = FpSpread1.ActiveSheet.Cells(InIntRow, 1).Value
        '
        If FpSpread1.ActiveSheet.Cells(InIntRow, 15).Value = "0" Then
            ' A blank lblKasanFlg marks the row as editable and is the condition S_ReCalc checks.
            ' Only the F8 caption, which marks the row as added, is offered here.
            lblKasanFlg.Text = ""
            '
            CmdFkey7.Text = ""
            CmdFkey8.Text = "F8:加算済"
        Else
            ' For an added row the F7 caption, which undoes the mark, replaces F8, and S_ReCalc
            ' will not exclude the row.
            lblKasanFlg.Text = "加算済：変更不可"
            '
            CmdFkey7.Text = "F7:未加算"
            CmdFkey8.Text = ""
        End If

        '
        txtNyukinDay.Text = FpSpread1.ActiveSheet.Cells(InIntRow, 1).Value
        txtNyukinGaku.Text = FpSpread1.ActiveSheet.Cells(InIntRow, 3).Value
        ' Combo entries are found from the raw codes in hidden columns 18 and 19, not from the
        ' names displayed in columns 4 and 6.
        CmbYobiTxt2.SelectedIndex = P_SearchComboCode(Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 18).Value & ""), CmbYobiTxt2)        ' 入金区分
        txtJishaFutanKin.Text = FpSpread1.ActiveSheet.Cells(InIntRow, 5).Value
        CmbJishaFutanKbn.SelectedIndex = P_SearchComboCode(Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 19).Value & ""), CmbJishaFutanKbn) ' 調整事由
        txtYobiTxt1.Text = FpSpread1.ActiveSheet.Cells(InIntRow, 8).Value
        ' Shows the stored balance until S_ReCalc overwrites it from numeric payment or adjustment
        ' input.
        lblTotalKin.Text = FpSpread1.ActiveSheet.Cells(InIntRow, 7).Value
        '
        ObjIntJobMode = 1
        ObjIntSelectedRowIndex = InIntRow
        '
        Errflg = False
        ' Every path reaches this line, so the function always returns True.
        P_FormSetSelected = True
        '
    End Function

    '----------------------------------------------------------------------------------------
    ' 機能：再計算に処理する関数
    ' 引数：
    ' 備考：
    '----------------------------------------------------------------------------------------
    Private Sub S_ReCalc()
        Dim IntCount As Integer
        Dim StrNyukiNday As String
        Dim StrBlcNo As String
        Dim DblTotalTemp As Double
        ' Despite its prefix this is a Double. Non-numeric label text gives 0, and with Option
        ' Strict Off the formatted text, such as "20,000", converts implicitly.
        Dim StrLblSeikyuKin As Double
        '
        If IsNumeric(Trim(lblSeikyuKin.Text & "")) = True Then                      ' 請求額
            StrLblSeikyuKin = lblSeikyuKin.Text
        Else
            StrLblSeikyuKin = 0
        End If
        ' 処理対象：未加算の最新
        If Trim(lblBlcNo.Text & "") <> "" And Trim(lblNyukinDay.Text & "") <> "" And Trim(lblKasanFlg.Text & "") = "" Then
            ' The edited row's day and slip number are used only when the row is not yet added.
            ' Otherwise the key is two empty strings, which matches only a grid row whose date and
            ' slip are both blank.
            StrNyukiNday = lblNyukinDay.Text
            StrBlcNo = lblBlcNo.Text
        Else
            StrNyukiNday = ""
            StrBlcNo = ""
        End If
        '
        DblTotalTemp = 0
        ' An empty sheet skips the loop, so the totals come from the edit fields alone.
        For IntCount = 0 To FpSpread1.ActiveSheet.RowCount - 1
            '
            ' 未加算で処理対象伝票以外を集計
            If Trim(FpSpread1.ActiveSheet.Cells(IntCount, 15).Value & "") = "0" Then
                ' The date comparison works because lblNyukinDay was copied from this same column
                ' 1 text.
                If Trim(FpSpread1.ActiveSheet.Cells(IntCount, 1).Value & "") = StrNyukiNday And Trim(FpSpread1.ActiveSheet.Cells(IntCount, 2).Value & "") = StrBlcNo Then
                Else
                    If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(IntCount, 7).Value & Space(1))) = True Then
                        ' Sums column 7 (the stored balance), not the payment amount in column 3.
                        ' The formatted text is converted implicitly, and non-numeric cells are
                        ' skipped.
                        DblTotalTemp = DblTotalTemp + Trim(FpSpread1.ActiveSheet.Cells(IntCount, 7).Value & Space(1))   '残高（計）
                    End If
                End If
            End If
        Next
        '
        If IsNumeric(Trim(txtNyukinGaku.Text & "")) = True Then
            ' The edit fields stand in for the excluded row. Example: counted rows "10,000" and
            ' "5,000", payment 3000 and adjustment 500 give 18,500; with lblSeikyuKin "20,000",
            ' the remaining balance is "1,500".
            DblTotalTemp = DblTotalTemp + Trim(txtNyukinGaku.Text & "")             '入金額
            ' The edit row's balance is payment plus adjustment: 3000 and 500 give 3,500.
            lblTotalKin.Text = CDbl(Trim(txtNyukinGaku.Text & ""))                  '残高（計）
        End If
        '
        If IsNumeric(Trim(txtJishaFutanKin.Text & "")) = True Then
            DblTotalTemp = DblTotalTemp + Trim(txtJishaFutanKin.Text & "")        '調整額
            ' If the payment text is not numeric, the adjustment is added onto whatever number
            ' lblTotalKin already holds, or replaces it when that text is not numeric.
            If IsNumeric(Trim(lblTotalKin.Text & "")) = True Then
                lblTotalKin.Text = CDbl(lblTotalKin.Text) + CDbl(Trim(txtJishaFutanKin.Text & "")) '残高（計）
            Else
                lblTotalKin.Text = CDbl(Trim(txtJishaFutanKin.Text & ""))      '残高（計）
            End If
        End If
        '
        If IsNumeric(Trim(lblTotalKin.Text & "")) = True Then
            lblTotalKin.Text = P_NumFormatVB(lblTotalKin.Text & "", "#,##0")
        End If
        '
        lblNyukinTotalTemp.Text = P_NumFormatVB(CStr(DblTotalTemp), "#,##0")                                ' 入金総額
        ' The remaining balance is the billed amount minus all counted totals, and it can go
        ' negative.
        lblZanTotalTemp.Text = P_NumFormatVB(StrLblSeikyuKin - DblTotalTemp, "#,##0")                        ' 残高
    End Sub

    '----------------------------------------------------------------------------------------
    ' 機能：データチェック関数
    ' 引数：
    ' 戻値：TRUE ： データOK
    ' 備考：
    '----------------------------------------------------------------------------------------
    Private Function P_DataCheck() As Boolean
        '
        P_DataCheck = False

        ' 入金日付
        With txtNyukinDay
            ' Appending a space before Trim gives a non-null string, and writing it back means
            ' later checks and S_ReCalc see the trimmed text.
            .text = Trim(.text & Space(1))
            ' On failure, focus returns to the field and the function exits with False; the same
            ' pattern repeats for each field below.
            If P_CheckDateRangeExt(.text, 0, 12, "入金日付") = False Then
                .focus()
                Exit Function
            End If
        End With
        ' 入金額
        With txtNyukinGaku
            .text = Trim(.text & Space(1))
            ' Blank or invalid amounts stop here, so the comparison with 0 after this block can
            ' convert the text implicitly.
            If P_CheckNumericWithName("入金額", .text, 999999999, -999999999, 0, 1, "") = False Then
                .focus()
                Exit Function
            End If
        End With
        '
        If txtNyukinGaku.text <> 0 And CmbYobiTxt2.SelectedIndex <= 0 Then
            ' A non-zero payment needs a payment kind. An index of 0 or -1 counts as none, so the
            ' first combo entry is treated as unselected.
            S_MsgBox("入金区分を選択して下さい。", "S", 1)
            CmbYobiTxt2.Focus()
            Exit Function
        End If
        ' 調整額
        With txtJishaFutanKin
            .text = Trim(.text & Space(1))
            If P_CheckNumericWithName("調整額", .text, 999999999, -999999999, 0, 1, "") = False Then
                .focus()
                Exit Function
            End If
        End With
        '
        If txtJishaFutanKin.text <> 0 And CmbJishaFutanKbn.SelectedIndex <= 0 Then
            ' The same rule applies to a non-zero adjustment and its reason.
            S_MsgBox("調整事由を選択して下さい。", "S", 1)
            CmbJishaFutanKbn.Focus()
            Exit Function
        End If
        ' 備考
        With txtYobiTxt1
            .text = Trim(.text & Space(1))
            ' Once the remark passes, S_ReCalc refreshes the totals from the validated, trimmed
            ' values before True is returned.
            If P_CheckString(.text, 1, "備考", 20, False) = False Then
                .focus()
                Exit Function
            End If
        End With
        '
        Call S_ReCalc()
        '
        P_DataCheck = True
    End Function

End Class
