Imports System.Data.OleDb
Partial Public Class frm_InportCust
    Inherits System.Windows.Forms.Form

#Region "全体更新"
    ''' <summary>全体更新処理（追加、上書き）</summary>
    Private Function P_Update() As Boolean
        ' booRtn holds the trial-limit state, not the method's result. Once it turns True it stays
        ' True for the rest of the loop and blocks every later insert.
        Dim booRtn As Boolean
        ' blnOver is set when a renumbered code passes Integer.MaxValue. It is read only after a
        ' successful commit, to raise the overflow message and the control log.
        Dim blnOver As Boolean
        ' blnClose records whether this call opened the database. The close at the end then
        ' touches only a connection that this call opened itself.
        Dim blnClose As Boolean
        ' These counts are raised when a statement is queued. They feed both the trial limit and
        ' the summary text shown after the commit.
        Dim intRecCntAdd As Integer
        Dim intRecCntUp As Integer
        ' i serves twice: as the sheet row index in the first loop and as the AryQuery index in
        ' the second.
        Dim i As Integer
        ' intWk keeps the progress value reached by the first pass.
        Dim intWk As Integer
        ' intMax is the upper bound of AryQuery and also the index of the last queued statement,
        ' because slot 0 is never filled.
        Dim intMax As Integer
        ' intMode holds the action chosen for the current row (0 to 3). It is reassigned on every
        ' row before it is read.
        Dim intMode As Integer
        ' lngWkCstCd is a Long, so adding one past Integer.MaxValue gives a larger number instead
        ' of an overflow error. That lets the range test in the loop detect the overflow.
        Dim lngWkCstCd As Long
        ' strWkRec collects the comma-separated values list for one insert and is reset for each
        ' row.
        Dim strWkRec As String
        ' strStrcRec holds the fixed INSERT prefix with its column list. It is built once before
        ' the loop and reused for every inserted row.
        Dim strStrcRec As String
        Dim strLogFile As String
        ' strMsgFromFile accumulates the whole log text in memory. It goes to the log file only
        ' after the database work has finished.
        Dim strMsgFromFile As String
        Dim tmpWkMail1 As String
        Dim tmpWkMail2 As String
        Dim strQuueryWk As String
        ' tmpMailAry receives the tab-split result of P_GetMailAdrsSeparte for one mail cell at a
        ' time.
        Dim tmpMailAry() As String
        ' strDeleteRec holds the UPDATE statement built for a row in overwrite mode.
        Dim strDeleteRec As String
        ' AryQuery collects every statement to run, from index 1 upward. Nothing is written to the
        ' database until all rows have been examined.
        Dim AryQuery() As String
        Dim strMailAdrs As String
        ' AccessCn holds the transaction, not the connection, and every queued statement is
        ' attached to it.
        Dim AccessCn As System.Data.OleDb.OleDbTransaction
        Dim AccsessCmd As System.Data.OleDb.OleDbCommand

        ' The log path is the folder returned by P_GetFoderSpecial, then a fixed file name, then
        ' the text returned by P_GetDayOfNow. Only that last part varies between runs.
        strLogFile = P_GetFoderSpecial(1, True) _
                  & "CsutmarInportLog" & P_GetDayOfNow(100) & ".txt"

        ' This header line means strMsgFromFile is never empty, so the check before writing the
        ' log at the end always passes. The & "" turns a Nothing label text into an empty string
        ' before trimming.
        strMsgFromFile = "取込元テキストファイル：" & Trim(lblFile.Text & "") & vbCrLf

        ProgressBar1.Minimum = 0
        ' The bar covers two passes. The first sets Value to the row index, and the second adds
        ' the statement index on top. For example, with 10 rows and 6 queued statements, Maximum
        ' is 20, the first pass ends at 9, the second at 15, and a commit sets 20. The count of
        ' queued statements never exceeds RowCount, so the value stays below Maximum.
        ProgressBar1.Maximum = FpSpread1.ActiveSheet.RowCount * 2
        ProgressBar1.Value = 0

        ' blnClose starts False and becomes True only after this call opens the database
        ' successfully.
        blnClose = False

        '---------------------------------------------
        '   B E G I N
        '---------------------------------------------
        '   ＤＢ
        '---------------------------------------------
        'DBーOPEN
        If PubBlnOpenModeData = False Then
            ' The open is attempted only when PubBlnOpenModeData is False. When it is True, the
            ' connection is used as it stands and is not closed here.
            If P_JetMdbOpenDataMDB() = False Then
                S_MsgBox("データベースOPENエラー" & vbCrLf _
                       & "処理を中止します。", "S", 1)
                ' A failed open leaves before any log file is written and returns False.
                GoTo ERROR_EXIT
            End If
            ' Setting this here pairs the open with the S_JetMdbCloseDataMdb call near the end.
            blnClose = True
        End If

        '   Ｅ Ｎ Ｄ
        '------------------------------------------------

        P_Update = False      '更新OK？NG　初期値:NG

        ' booRtn must start False, or no row would ever be inserted.
        booRtn = False
        ' blnOver starts False and is only ever set True, so one overflowing row is enough to
        ' raise the message after the commit.
        blnOver = False

        ' This call runs before ObjLngMaxCustomerCdOnSpd is compared with the table's maximum, so
        ' the comparison sees the sheet as it is now.
        S_GetMaxCustomerCdOnSpread()

        ' The empty third argument puts no condition on P_GetMaxValue. The result is stored in a
        ' Long, so later increments cannot overflow the variable itself.
        lngWkCstCd = P_GetMaxValue("TblMfCustomer", "CustomerCd", "")

        ' New codes continue from the larger of the table's highest CustomerCd and the highest
        ' code on the sheet. Every renumbered row therefore gets a code above both.
        If ObjLngMaxCustomerCdOnSpd > lngWkCstCd Then
            lngWkCstCd = ObjLngMaxCustomerCdOnSpd
        End If

        'INSERT文作成
        '---------------------
        strStrcRec = "INSERT INTO TblMfCustomer"
        ' The column order here must match, one for one, the order in which values are appended to
        ' strWkRec for each row. Adding or moving a column means changing both lists, and the
        ' UPDATE's SET list too.
        strStrcRec = strStrcRec & " ("
        strStrcRec = strStrcRec & "CustomerCd, "
        strStrcRec = strStrcRec & "KbnTraide, "
        strStrcRec = strStrcRec & "KbnCustomer, "
        strStrcRec = strStrcRec & "CutomerName, "
        strStrcRec = strStrcRec & "CustomerKana, "
        strStrcRec = strStrcRec & "CustomerGroupName, "
        strStrcRec = strStrcRec & "CustomerStaffName, "
        strStrcRec = strStrcRec & "CustomerBD, "
        strStrcRec = strStrcRec & "CityCd, "
        strStrcRec = strStrcRec & "PostNo, "
        strStrcRec = strStrcRec & "PrefName, "
        strStrcRec = strStrcRec & "CityName, "
        strStrcRec = strStrcRec & "ChoikiName, "
        strStrcRec = strStrcRec & "Banchi, "
        strStrcRec = strStrcRec & "BuillName, "
        strStrcRec = strStrcRec & "RoomNo, "
        strStrcRec = strStrcRec & "TelNo, "
        strStrcRec = strStrcRec & "Tel_InSideNo, "
        strStrcRec = strStrcRec & "Tel_CellNo, "
        strStrcRec = strStrcRec & "Tel_FaxNo, "
        strStrcRec = strStrcRec & "WorkCompany, "
        strStrcRec = strStrcRec & "WorkPlace, "
        strStrcRec = strStrcRec & "WorkTel, "

        ' E_Mail1 and E_Mail2 are filled from one sheet cell (column 23), split on tabs.
        ' E_MailCell1 and E_MailCell2 are filled the same way from column 24.
        strStrcRec = strStrcRec & "E_Mail1, "
        strStrcRec = strStrcRec & "E_Mail2, "
        strStrcRec = strStrcRec & "E_MailCell1, "
        strStrcRec = strStrcRec & "E_MailCell2, "
        strStrcRec = strStrcRec & "E_MailKbn, "
        strStrcRec = strStrcRec & "E_MailCellKbn, "
        strStrcRec = strStrcRec & "AtenaKbn1, "
        strStrcRec = strStrcRec & "AtenaNenga, "
        strStrcRec = strStrcRec & "AtenaShochu, "
        strStrcRec = strStrcRec & "AtenaEvent, "
        strStrcRec = strStrcRec & "BillKubun, "
        strStrcRec = strStrcRec & "KeiriCd, "
        strStrcRec = strStrcRec & "BillingCd, "
        strStrcRec = strStrcRec & "Notes, "
        strStrcRec = strStrcRec & "NotesSecret, "
        strStrcRec = strStrcRec & "StaffName, "
        strStrcRec = strStrcRec & "StaffCd, "
        strStrcRec = strStrcRec & "BlanchNo, "
        ' The creation and update fields take their values from sheet columns 85 to 88, not from
        ' the current time or user.
        strStrcRec = strStrcRec & "CreateDay, "
        strStrcRec = strStrcRec & "CreateUser, "
        strStrcRec = strStrcRec & "UpdateDay, "
        strStrcRec = strStrcRec & "UpdateUser, "
        strStrcRec = strStrcRec & "DeleteFlg, "
        strStrcRec = strStrcRec & "PictureName1, "
        strStrcRec = strStrcRec & "PictureName2, "
        strStrcRec = strStrcRec & "PictureName3, "
        strStrcRec = strStrcRec & "PictureName4, "
        strStrcRec = strStrcRec & "PictureName5, "
        strStrcRec = strStrcRec & "PrintDateKbnEst, "
        strStrcRec = strStrcRec & "PrintDateKbnBill, "
        strStrcRec = strStrcRec & "PrintDateKbnDel, "
        ' Only TextYobi1 receives sheet data (column 74). TextYobi2 to TextYobi5 and TextYobiBig
        ' always get empty strings.
        strStrcRec = strStrcRec & "TextYobi1, "
        strStrcRec = strStrcRec & "TextYobi2, "
        strStrcRec = strStrcRec & "TextYobi3, "
        strStrcRec = strStrcRec & "TextYobi4, "
        strStrcRec = strStrcRec & "TextYobi5, "
        strStrcRec = strStrcRec & "TextYobiBig, "
        ' Date1 to Date5 are the only columns in this list that can receive SQL Null.
        strStrcRec = strStrcRec & "Date1, "
        strStrcRec = strStrcRec & "Date2, "
        strStrcRec = strStrcRec & "Date3, "
        strStrcRec = strStrcRec & "Date4, "
        strStrcRec = strStrcRec & "Date5, "
        strStrcRec = strStrcRec & "EtcFlg01, "
        strStrcRec = strStrcRec & "EtcFlg02, "
        strStrcRec = strStrcRec & "EtcFlg03, "
        strStrcRec = strStrcRec & "EtcFlg04, "
        strStrcRec = strStrcRec & "EtcFlg05, "
        strStrcRec = strStrcRec & "EtcFlg06, "
        strStrcRec = strStrcRec & "EtcFlg07, "
        strStrcRec = strStrcRec & "EtcFlg08, "
        strStrcRec = strStrcRec & "EtcFlg09, "
        strStrcRec = strStrcRec & "EtcFlg10, "
        ' DateSta and DateEnd alternate in pairs, 01 to 10, fed from sheet columns 50 to 69 in the
        ' same alternating order.
        strStrcRec = strStrcRec & "DateSta01, "
        strStrcRec = strStrcRec & "DateEnd01, "
        strStrcRec = strStrcRec & "DateSta02, "
        strStrcRec = strStrcRec & "DateEnd02, "
        strStrcRec = strStrcRec & "DateSta03, "
        strStrcRec = strStrcRec & "DateEnd03, "
        strStrcRec = strStrcRec & "DateSta04, "
        strStrcRec = strStrcRec & "DateEnd04, "
        strStrcRec = strStrcRec & "DateSta05, "
        strStrcRec = strStrcRec & "DateEnd05, "
        strStrcRec = strStrcRec & "DateSta06, "
        strStrcRec = strStrcRec & "DateEnd06, "
        strStrcRec = strStrcRec & "DateSta07, "
        strStrcRec = strStrcRec & "DateEnd07, "
        strStrcRec = strStrcRec & "DateSta08, "
        strStrcRec = strStrcRec & "DateEnd08, "
        strStrcRec = strStrcRec & "DateSta09, "
        strStrcRec = strStrcRec & "DateEnd09, "
        strStrcRec = strStrcRec & "DateSta10, "
        strStrcRec = strStrcRec & "DateEnd10, "
        strStrcRec = strStrcRec & "ConvertMemo, "
        ' BillShimeDay is the last column, so it closes the column list with a parenthesis instead
        ' of a comma.
        strStrcRec = strStrcRec & "BillShimeDay) "
        ' After "values (" must come exactly as many values as there are columns above. The last
        ' value closes the parenthesis.
        strStrcRec = strStrcRec & "values ("

        '----------------------------------------------------
        '　Updata 文を作成する
        '----------------------------------------------------

        intMax = 0
        ' AryQuery(0) is allocated but never used. Statements are stored from index 1, and the
        ' execution loop starts at 1 to match.
        ReDim AryQuery(intMax)
        ' Both counters start at zero. A sheet with no rows leaves them at zero, which leads to
        ' the "０ 件" message after the empty commit.
        intRecCntAdd = 0
        intRecCntUp = 0

        ' A sheet with zero rows skips this loop entirely, so nothing is queued.
        For i = 0 To FpSpread1.ActiveSheet.RowCount - 1

            ' strQuueryWk is cleared per row, so a row that queues nothing cannot resend the
            ' previous row's statement.
            strQuueryWk = ""

            ' The row's action comes from the back color of its first cell, matched against the
            ' legend labels; the first matching Case wins. The modes are: 0 skip, 1 insert with
            ' the code in column 0, 2 insert with a newly numbered code, 3 overwrite the row whose
            ' CustomerCd equals column 0.
            Select Case FpSpread1.ActiveSheet.Cells(i, 0).BackColor

                ' The match uses .NET Color equality, which compares whether a color is named as
                ' well as its ARGB value. A cell painted with an equal ARGB value, but not the
                ' same color object kind as the label, falls through to Case Else.
                Case Is = lblCode2Out.BackColor

                    ' Rows with this color are always renumbered. No radio button affects them.
                    intMode = 2

                ' The duplicate-with-master color is checked after the lblCode2Out color, so a row
                ' can reach this Case only if its color differs from that label's.
                Case Is = lblCode3DblMf.BackColor

                    ' For a row that duplicates the master, the radio buttons choose between a new
                    ' code (2), overwriting (3) and skipping (0).
                    If Rbtn2NewCd.Checked = True Then

                        ' A new code is drawn from the counter for this row, as for the
                        ' lblCode2Out rows.
                        intMode = 2

                    ElseIf Rbtn3OW.Checked = True Then

                        ' Overwrite mode keeps the code in column 0 and builds an UPDATE against
                        ' the row holding that code.
                        intMode = 3

                    Else

                        ' With neither button checked, the row is skipped and gets the "×" log
                        ' line.
                        intMode = 0

                    End If

                ' The color for rows duplicated inside the imported data is checked third.
                Case Is = lblCode4DblImpData.BackColor

                    ' A row duplicated within the imported data can only be renumbered or skipped;
                    ' there is no overwrite choice for it.
                    If RbtnDbl2_2NewCd.Checked = True Then

                        ' The duplicate is kept under a newly drawn code.
                        intMode = 2

                    Else

                        ' With RbtnDbl2_2NewCd unchecked, the row is skipped.
                        intMode = 0

                    End If

                Case Else

                    ' Uncolored rows are looked up by the code in column 90. If that code already
                    ' exists in TblMfCustomer, the row is renumbered rather than overwritten.
                    ' Otherwise it is inserted with the code in column 0, not the one in column
                    ' 90.
                    If P_GetRecCount("TblMfCustomer", "WHERE(CustomerCd=" _
                                       & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(i, 90).Value & "")) _
                                       & ") ") > 0 Then
                        ' This runs a count query against TblMfCustomer for each uncolored row, so
                        ' the first pass costs one database lookup per such row.
                        intMode = 2
                    Else
                        ' Mode 1 inserts the row using the code already in column 0.
                        intMode = 1
                    End If

            End Select

            ' Only mode 2 draws from the counter; modes 1 and 3 keep the code already in column 0.
            ' The counter advances once per renumbered row, even for rows that the trial limit
            ' later keeps out of the database.
            Select Case intMode
                ' The counter is raised before it is used, so the first renumbered row gets the
                ' starting maximum plus one. For example, a table maximum of 120 and a sheet
                ' maximum of 130 give codes 131, 132 and so on, in row order.
                Case Is = 2
                    '仮登録の更新

                    lngWkCstCd = lngWkCstCd + 1

                    ' After the first overflow the counter keeps climbing, so every later mode 2
                    ' row overflows as well. The final message shows the last counter value.
                    If lngWkCstCd > Integer.MaxValue Then

                        ' Only the flag is set here. The message waits until after the commit.
                        blnOver = True

                        ' Zero marks the row so that the insert branch below, which compares the
                        ' trimmed cell text with "0", leaves it out.
                        FpSpread1.ActiveSheet.Cells(i, 0).Value = 0
                        ' Column 84 gets the column 90 code and the assigned code separated by a
                        ' tab. It is stored as ConvertMemo and echoed in the log.
                        FpSpread1.ActiveSheet.Cells(i, 84).Value _
                                = FpSpread1.ActiveSheet.Cells(i, 90).Value & vbTab & lngWkCstCd

                    Else

                        ' The assigned code is written back to the sheet because the insert and
                        ' the log line read it from column 0.
                        FpSpread1.ActiveSheet.Cells(i, 0).Value = lngWkCstCd

                        ' Only renumbered rows have column 84 rewritten; other rows keep whatever
                        ' column 84 already held.
                        FpSpread1.ActiveSheet.Cells(i, 84).Value _
                                = FpSpread1.ActiveSheet.Cells(i, 90).Value & vbTab & lngWkCstCd

                    End If

            End Select

            '2016/11/16 インポート期間対応。。。ガ入る前に直す
            FpSpread1.ActiveSheet.Cells(i, 7).Value _
                = P_DateFormat2(Trim(FpSpread1.ActiveSheet.Cells(i, 7).Value & ""), 201)

            ' The column 7 reformat just above has already rewritten the sheet for every row,
            ' including rows that end up skipped.
            strWkRec = ""

            strDeleteRec = ""

            ' Mode 0 rows build no statement and only get the "×" line in the log.
            If intMode <> 0 Then

                strQuueryWk = ""

                Select Case intMode

                    ' Modes 1 and 2 share the insert path. For mode 1, column 0 still holds the
                    ' imported code; for mode 2, it holds the code assigned above.
                    Case Is = 1, 2

                        ' Once the trial limit has set booRtn, no further rows are inserted, but
                        ' overwrites still go ahead. A skipped insert adds no query, no count and
                        ' no log line. The "0" test is a text comparison on the trimmed cell.
                        If booRtn = False And Trim(FpSpread1.ActiveSheet.Cells(i, 0).Value).ToString <> "0" Then

                            ' CustomerCd is the first value, matching the first column in
                            ' strStrcRec. Each value fragment ends in a comma, except the last,
                            ' which closes the list.
                            strWkRec = strWkRec & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(i, 0).Value & "")) & ","

                            ' Each text value is trimmed, passed through P_GetForDbSetString and
                            ' wrapped in single quotes. The & "" turns a Nothing cell into an
                            ' empty string first.
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 1).Value & "")) & "',"          '取引区分
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 2).Value & "")) & "',"          '顧客区分
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 3).Value & "")) & "',"          '顧客名
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 4).Value & "")) & "',"          '顧客名カナ
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 5).Value & "")) & "',"          'グループ
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 6).Value & "")) & "',"          '担当
                            ' Column 7 was reformatted by P_DateFormat2 earlier in this iteration,
                            ' so the birthday written here is the reformatted text, still quoted.
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 7).Value & "")) & "',"          '誕生日

                            ' Numeric columns go through P_GetForDbSetNumber. A value that parses
                            ' as a plain decimal is written bare, and anything else comes back
                            ' quoted.
                            strWkRec = strWkRec & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(i, 8).Value & "")) & ","          '都道府県CD
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 9).Value & "")) & "',"          '郵便番号
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 10).Value & "")) & "',"          '都道府県名
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 11).Value & "")) & "',"          '市区町村
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 12).Value & "")) & "',"          '町域名
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 13).Value & "")) & "',"          '番地
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 14).Value & "")) & "',"          '建物名
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 15).Value & "")) & "',"          'お部屋No
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 16).Value & "")) & "',"          '連絡先電話番号
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 17).Value & "")) & "',"          '内線番号
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 18).Value & "")) & "',"          '携帯番号
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 19).Value & "")) & "',"          'ファックス番号
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 20).Value & "")) & "',"          'お勤め先会社名
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 21).Value & "")) & "',"          'お勤め先部署役職
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 22).Value & "")) & "',"          '　会社代表番号

                            ' Both fields are cleared before each mail cell. Otherwise, when the
                            ' next cell held only one address, the second field would keep an
                            ' address from the previous cell or row.
                            tmpWkMail1 = ""
                            tmpWkMail2 = ""
                            ' The result is split on tabs and only the first two parts are kept,
                            ' so a third address in the cell is dropped. An empty result leaves
                            ' both mail fields empty.
                            strMailAdrs = P_GetMailAdrsSeparte(Trim(FpSpread1.ActiveSheet.Cells(i, 23).Value & ""))

                            ' The & "" and Trim guard against a Nothing or blank result from
                            ' P_GetMailAdrsSeparte. In both cases both fields stay empty.
                            If Trim(strMailAdrs & "") <> "" Then

                                ' A result containing one tab gives two parts. A result with no
                                ' tab gives one part, and the second field stays empty.
                                tmpMailAry = strMailAdrs.Split(vbTab)

                                ' Split returns at least one element, so this test holds whenever
                                ' the result was not blank.
                                If UBound(tmpMailAry) >= 0 Then
                                    tmpWkMail1 = tmpMailAry(0)
                                End If

                                ' This holds only when the result had at least one tab.
                                If UBound(tmpMailAry) >= 1 Then
                                    tmpWkMail2 = tmpMailAry(1)
                                End If

                            End If

                            ' The two parts go to E_Mail1 and E_Mail2 in that order, each quoted
                            ' like any other text value.
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(tmpWkMail1) & "',"          'Ｅメール１
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(tmpWkMail2) & "',"          'Ｅメール２

                            ' The same split is repeated for column 24, whose parts feed
                            ' E_MailCell1 and E_MailCell2.
                            tmpWkMail1 = ""
                            tmpWkMail2 = ""
                            strMailAdrs = P_GetMailAdrsSeparte(Trim(FpSpread1.ActiveSheet.Cells(i, 24).Value & ""))

                            If Trim(strMailAdrs & "") <> "" Then

                                tmpMailAry = strMailAdrs.Split(vbTab)

                                If UBound(tmpMailAry) >= 0 Then
                                    tmpWkMail1 = tmpMailAry(0)
                                End If

                                If UBound(tmpMailAry) >= 1 Then
                                    tmpWkMail2 = tmpMailAry(1)
                                End If

                            End If

                            strWkRec = strWkRec & "'" & P_GetForDbSetString(tmpWkMail1) & "',"          '携帯メールアドレス１
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(tmpWkMail2) & "',"          '携帯メールアドレス２
                            ' E_MailKbn and E_MailCellKbn come straight from columns 25 and 26.
                            ' They are not derived from whether any mail address was found.
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 25).Value & "")) & "',"          '会社メール区分
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 26).Value & "")) & "',"          '携帯メール区分
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 27).Value & "")) & "',"          '宛名区分
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 28).Value & "")) & "',"          '宛名（年賀）
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 29).Value & "")) & "',"          '宛名（暑中）
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 30).Value & "")) & "',"          '宛名（催事）
                            ' The sheet does not follow the table's column order. Columns 70 to 72
                            ' are read here to line up with BillKubun, KeiriCd and BillingCd, and
                            ' then the reading goes back to column 31.
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 70).Value & "")) & "',"          '顧客単位　請求書区分
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 71).Value & "")) & "',"          '顧客単位　経理コード
                            strWkRec = strWkRec & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(i, 72).Value & "")) & ","          '顧客単位　請求グループコード
                            ' Notes, NotesSecret and StaffName take columns 31, 32 and 34, and
                            ' StaffCd takes column 33. The sheet columns are read out of order to
                            ' match the column list.
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 31).Value & "")) & "',"          '備考
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 32).Value & "")) & "',"          '顧客デー　備考１　顧客閲覧不可
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 34).Value & "")) & "',"          '顧客デー　備考２　対応者名
                            strWkRec = strWkRec & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(i, 33).Value & "")) & ","          '担当社員ＣＤ
                            ' BlanchNo is numeric and comes from column 83.
                            strWkRec = strWkRec & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(i, 83).Value & "")) & ","          '所属部署ＣＤ
                            ' CreateDay to UpdateUser are copied as quoted text from columns 85 to
                            ' 88. This method adds no timestamp or user of its own.
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 85).Value & "")) & "',"          '登録日時
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 86).Value & "")) & "',"          '登録者
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 87).Value & "")) & "',"          '更新日時
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 88).Value & "")) & "',"          '更新者
                            ' DeleteFlg takes column 89 as quoted text, whatever that column
                            ' holds.
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 89).Value & "")) & "',"          '区分

                            ' PictureName1 to PictureName5 come from columns 75 to 79 in order.
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 75).Value & "")) & "',"          '顧客写真１
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 76).Value & "")) & "',"          '顧客写真２
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 77).Value & "")) & "',"          '顧客写真３
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 78).Value & "")) & "',"          '顧客写真４
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 79).Value & "")) & "',"          '顧客写真５
                            ' PrintDateKbnEst, PrintDateKbnBill and PrintDateKbnDel are numeric,
                            ' from columns 80 to 82.
                            strWkRec = strWkRec & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(i, 80).Value & "")) & ","          '見積書区分
                            strWkRec = strWkRec & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(i, 81).Value & "")) & ","          '請求書区分
                            strWkRec = strWkRec & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(i, 82).Value & "")) & ","          '請求書区分　項目削除
                            ' Column 74 fills TextYobi1.
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 74).Value & "")) & "',"          '備考【全社】
                            ' This and the next four empty literals fill TextYobi2 to TextYobi5
                            ' and TextYobiBig, so an inserted row always has those columns empty.
                            strWkRec = strWkRec & "'',"   '社員メモ
                            strWkRec = strWkRec & "'',"
                            strWkRec = strWkRec & "'',"
                            strWkRec = strWkRec & "'',"
                            strWkRec = strWkRec & "'',"

                            ' An empty Date1 to Date5 cell is written as SQL Null, not as a quoted
                            ' empty string like the other text columns.
                            If Trim(FpSpread1.ActiveSheet.Cells(i, 35).Value & "") = "" Then
                                ' A blank cell becomes Null. A non-blank cell is quoted text and
                                ' is not checked to be a date before it is sent.
                                strWkRec = strWkRec & "Null" & ","
                            Else
                                strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 35).Value & "")) & "',"
                            End If

                            ' Date2 follows the same rule from column 36, and Date3 to Date5
                            ' follow from columns 37 to 39.
                            If Trim(FpSpread1.ActiveSheet.Cells(i, 36).Value & "") = "" Then
                                strWkRec = strWkRec & "Null" & ","
                            Else
                                strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 36).Value & "")) & "',"
                            End If

                            If Trim(FpSpread1.ActiveSheet.Cells(i, 37).Value & "") = "" Then
                                strWkRec = strWkRec & "Null" & ","
                            Else
                                strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 37).Value & "")) & "',"
                            End If

                            If Trim(FpSpread1.ActiveSheet.Cells(i, 38).Value & "") = "" Then
                                strWkRec = strWkRec & "Null" & ","
                            Else
                                strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 38).Value & "")) & "',"
                            End If

                            If Trim(FpSpread1.ActiveSheet.Cells(i, 39).Value & "") = "" Then
                                strWkRec = strWkRec & "Null" & ","
                            Else
                                strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 39).Value & "")) & "',"
                            End If

                            ' EtcFlg01 to EtcFlg10 are numeric, from columns 40 to 49 in order.
                            strWkRec = strWkRec & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(i, 40).Value & "")) & ","   '予約画面選択フラグ０１
                            strWkRec = strWkRec & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(i, 41).Value & "")) & ","   '予約画面選択フラグ０２
                            strWkRec = strWkRec & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(i, 42).Value & "")) & ","   '予約画面選択フラグ０３
                            strWkRec = strWkRec & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(i, 43).Value & "")) & ","   '予約画面選択フラグ０４
                            strWkRec = strWkRec & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(i, 44).Value & "")) & ","   '予約画面選択フラグ０５
                            strWkRec = strWkRec & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(i, 45).Value & "")) & ","   '予約画面選択フラグ０６
                            strWkRec = strWkRec & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(i, 46).Value & "")) & ","   '予約画面選択フラグ０７
                            strWkRec = strWkRec & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(i, 47).Value & "")) & ","   '予約画面選択フラグ０８
                            strWkRec = strWkRec & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(i, 48).Value & "")) & ","   '予約画面選択フラグ０９
                            strWkRec = strWkRec & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(i, 49).Value & "")) & ","   '予約画面選択フラグ１０

                            ' Unlike Date1 to Date5, a blank DateSta or DateEnd cell is written as
                            ' a quoted empty value, not as Null.
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 50).Value & "")) & "',"          '予約期間From０１
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 51).Value & "")) & "',"          '予約期間To０１
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 52).Value & "")) & "',"          '予約期間From０２
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 53).Value & "")) & "',"          '予約期間To０２
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 54).Value & "")) & "',"          '予約期間From０３
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 55).Value & "")) & "',"          '予約期間To０３
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 56).Value & "")) & "',"          '予約期間From０４
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 57).Value & "")) & "',"          '予約期間To０４
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 58).Value & "")) & "',"          '予約期間From０５
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 59).Value & "")) & "',"          '予約期間To０５
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 60).Value & "")) & "',"          '予約期間From０６
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 61).Value & "")) & "',"          '予約期間To０６
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 62).Value & "")) & "',"          '予約期間From０７
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 63).Value & "")) & "',"          '予約期間To０７
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 64).Value & "")) & "',"          '予約期間From０８
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 65).Value & "")) & "',"          '予約期間To０８
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 66).Value & "")) & "',"          '予約期間From０９
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 67).Value & "")) & "',"          '予約期間To０９
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 68).Value & "")) & "',"          '予約期間From１０
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 69).Value & "")) & "',"          '予約期間To１０

                            ' ConvertMemo takes column 84 as it stands after the renumbering step
                            ' above.
                            strWkRec = strWkRec & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 84).Value & "")) & "', "          '変換メモ
                            ' BillShimeDay is numeric, from column 73, and its fragment closes the
                            ' values list with a parenthesis.
                            strWkRec = strWkRec & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(i, 73).Value & "")) & ") "          '請求書締日付

                            ' The complete INSERT is the shared prefix plus this row's values. It
                            ' is held until the execution loop.
                            strQuueryWk = strStrcRec & strWkRec

                            ' Inserts are counted when the statement is queued, not when it runs.
                            intRecCntAdd = intRecCntAdd + 1

                            '------------------------------------

                            strMsgFromFile = strMsgFromFile & i & "行目=◎追加しました。CD=" & Trim(FpSpread1.ActiveSheet.Cells(i, 0).Value & "") & " MSG=" & vbTab _
                                      & Trim(FpSpread1.ActiveSheet.Cells(i, 84).Value & "").Replace(vbCrLf, vbTab) & vbCrLf

                            ' The check runs after the count is raised. With ObjIntMaxRec = 100,
                            ' the hundredth insert is still queued, the message appears once, and
                            ' later rows are not inserted. The message appears before anything is
                            ' written to the database.
                            If PubBlnDemo = True Then
                                ' ObjIntMaxRec is compared only when PubBlnDemo is True. Otherwise
                                ' there is no cap on inserts.
                                If intRecCntAdd >= ObjIntMaxRec Then
                                    ' The message shows the count reached, which equals
                                    ' ObjIntMaxRec when the limit is met exactly.
                                    S_MsgBox("評価版の制限で" & intRecCntAdd & "件までしか追加できません。", "I", 1)
                                    ' booRtn blocks the insert test for every later row. Rows
                                    ' already queued, including this one, are still executed.
                                    booRtn = True
                                End If
                            End If
                        End If

                    ' Only mode 3 reaches this branch, because mode 0 never enters this Select.
                    Case Else

                        ' An overwrite sets every imported column except CustomerCd from the
                        ' sheet, including the creation fields and DeleteFlg.
                        strDeleteRec = "UPDATE TblMfCustomer "
                        ' strDeleteRec is rebuilt from scratch for each overwrite row.
                        strDeleteRec = strDeleteRec & "SET "

                        ' The SET list mirrors the insert's columns and sheet columns but leaves
                        ' out CustomerCd, which appears only in the WHERE clause. Each assignment
                        ' ends with a comma and a space.
                        strDeleteRec = strDeleteRec & "KbnTraide='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 1).Value & "")) & "', "          '取引区分
                        strDeleteRec = strDeleteRec & "KbnCustomer='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 2).Value & "")) & "', "          '顧客区分
                        strDeleteRec = strDeleteRec & "CutomerName='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 3).Value & "")) & "', "          '顧客名
                        strDeleteRec = strDeleteRec & "CustomerKana='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 4).Value & "")) & "', "          '顧客名カナ
                        strDeleteRec = strDeleteRec & "CustomerGroupName='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 5).Value & "")) & "', "          'グループ
                        strDeleteRec = strDeleteRec & "CustomerStaffName='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 6).Value & "")) & "', "          '担当
                        strDeleteRec = strDeleteRec & "CustomerBD='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 7).Value & "")) & "', "          '誕生日

                        ' CityCd uses P_GetForDbSetNumber, so a value that does not parse is set
                        ' as quoted text.
                        strDeleteRec = strDeleteRec & "CityCd=" & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(i, 8).Value & "")) & ", "          '都道府県CD
                        strDeleteRec = strDeleteRec & "PostNo='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 9).Value & "")) & "', "          '郵便番号
                        strDeleteRec = strDeleteRec & "PrefName='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 10).Value & "")) & "', "          '都道府県名
                        strDeleteRec = strDeleteRec & "CityName='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 11).Value & "")) & "', "          '市区町村
                        strDeleteRec = strDeleteRec & "ChoikiName='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 12).Value & "")) & "', "          '町域名
                        strDeleteRec = strDeleteRec & "Banchi='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 13).Value & "")) & "', "          '番地
                        strDeleteRec = strDeleteRec & "BuillName='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 14).Value & "")) & "', "          '建物名
                        strDeleteRec = strDeleteRec & "RoomNo='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 15).Value & "")) & "', "          'お部屋No
                        strDeleteRec = strDeleteRec & "TelNo='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 16).Value & "")) & "', "          '連絡先電話番号
                        strDeleteRec = strDeleteRec & "Tel_InSideNo='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 17).Value & "")) & "', "          '内線番号
                        strDeleteRec = strDeleteRec & "Tel_CellNo='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 18).Value & "")) & "', "          '携帯番号
                        strDeleteRec = strDeleteRec & "Tel_FaxNo='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 19).Value & "")) & "', "          'ファックス番号
                        strDeleteRec = strDeleteRec & "WorkCompany='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 20).Value & "")) & "', "          'お勤め先会社名
                        strDeleteRec = strDeleteRec & "WorkPlace='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 21).Value & "")) & "', "          'お勤め先部署役職
                        strDeleteRec = strDeleteRec & "WorkTel='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 22).Value & "")) & "', "          '　会社代表番号

                        ' The mail cells are split exactly as in the insert branch, with both
                        ' fields cleared first.
                        tmpWkMail1 = ""
                        tmpWkMail2 = ""
                        strMailAdrs = P_GetMailAdrsSeparte(Trim(FpSpread1.ActiveSheet.Cells(i, 23).Value & ""))

                        If Trim(strMailAdrs & "") <> "" Then

                            tmpMailAry = strMailAdrs.Split(vbTab)

                            If UBound(tmpMailAry) >= 0 Then
                                tmpWkMail1 = tmpMailAry(0)
                            End If

                            If UBound(tmpMailAry) >= 1 Then
                                tmpWkMail2 = tmpMailAry(1)
                            End If

                        End If

                        ' The two parts from column 23 replace both stored addresses, so a single
                        ' address clears E_Mail2.
                        strDeleteRec = strDeleteRec & "E_Mail1='" & P_GetForDbSetString(tmpWkMail1) & "', "          'Ｅメール１
                        strDeleteRec = strDeleteRec & "E_Mail2='" & P_GetForDbSetString(tmpWkMail2) & "', "          'Ｅメール２

                        tmpWkMail1 = ""
                        tmpWkMail2 = ""
                        strMailAdrs = P_GetMailAdrsSeparte(Trim(FpSpread1.ActiveSheet.Cells(i, 24).Value & ""))

                        If Trim(strMailAdrs & "") <> "" Then

                            tmpMailAry = strMailAdrs.Split(vbTab)

                            If UBound(tmpMailAry) >= 0 Then
                                tmpWkMail1 = tmpMailAry(0)
                            End If

                            If UBound(tmpMailAry) >= 1 Then
                                tmpWkMail2 = tmpMailAry(1)
                            End If

                        End If

                        strDeleteRec = strDeleteRec & "E_MailCell1='" & P_GetForDbSetString(tmpWkMail1) & "', "          '携帯メールアドレス１
                        strDeleteRec = strDeleteRec & "E_MailCell2='" & P_GetForDbSetString(tmpWkMail2) & "', "          '携帯メールアドレス２
                        strDeleteRec = strDeleteRec & "E_MailKbn='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 25).Value & "")) & "', "          '会社メール区分
                        strDeleteRec = strDeleteRec & "E_MailCellKbn='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 26).Value & "")) & "', "          '携帯メール区分
                        strDeleteRec = strDeleteRec & "AtenaKbn1='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 27).Value & "")) & "', "          '宛名区分
                        strDeleteRec = strDeleteRec & "AtenaNenga='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 28).Value & "")) & "', "          '宛名（年賀）
                        strDeleteRec = strDeleteRec & "AtenaShochu='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 29).Value & "")) & "', "          '宛名（暑中）
                        strDeleteRec = strDeleteRec & "AtenaEvent='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 30).Value & "")) & "', "          '宛名（催事）
                        ' Columns 70 to 72 again feed BillKubun, KeiriCd and BillingCd, as in the
                        ' insert.
                        strDeleteRec = strDeleteRec & "BillKubun='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 70).Value & "")) & "', "          '顧客単位　請求書区分
                        strDeleteRec = strDeleteRec & "KeiriCd='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 71).Value & "")) & "', "          '顧客単位　経理コード
                        strDeleteRec = strDeleteRec & "BillingCd=" & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(i, 72).Value & "")) & ", "          '顧客単位　請求グループコード
                        strDeleteRec = strDeleteRec & "Notes='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 31).Value & "")) & "', "          '備考
                        strDeleteRec = strDeleteRec & "NotesSecret='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 32).Value & "")) & "', "          '顧客デー　備考１　顧客閲覧不可
                        strDeleteRec = strDeleteRec & "StaffName='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 34).Value & "")) & "', "          '顧客デー　備考２
                        strDeleteRec = strDeleteRec & "StaffCd=" & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(i, 33).Value & "")) & ", "          '担当社員ＣＤ
                        strDeleteRec = strDeleteRec & "BlanchNo=" & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(i, 83).Value & "")) & ", "          '所属部署ＣＤ
                        ' CreateDay to UpdateUser are replaced by columns 85 to 88, so the stored
                        ' creation values are lost unless the sheet carries them.
                        strDeleteRec = strDeleteRec & "CreateDay='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 85).Value & "")) & "', "          '登録日時
                        strDeleteRec = strDeleteRec & "CreateUser='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 86).Value & "")) & "', "          '登録者
                        strDeleteRec = strDeleteRec & "UpdateDay='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 87).Value & "")) & "', "          '更新日時
                        strDeleteRec = strDeleteRec & "UpdateUser='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 88).Value & "")) & "', "          '更新者
                        ' DeleteFlg is overwritten from column 89 like any other field.
                        strDeleteRec = strDeleteRec & "DeleteFlg='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 89).Value & "")) & "', "          '区分

                        strDeleteRec = strDeleteRec & "PictureName1='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 75).Value & "")) & "', "          '顧客写真１
                        strDeleteRec = strDeleteRec & "PictureName2='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 76).Value & "")) & "', "          '顧客写真２
                        strDeleteRec = strDeleteRec & "PictureName3='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 77).Value & "")) & "', "          '顧客写真３
                        strDeleteRec = strDeleteRec & "PictureName4='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 78).Value & "")) & "', "          '顧客写真４
                        strDeleteRec = strDeleteRec & "PictureName5='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 79).Value & "")) & "', "          '顧客写真５
                        strDeleteRec = strDeleteRec & "PrintDateKbnEst=" & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(i, 80).Value & "")) & ", "          '見積書区分
                        strDeleteRec = strDeleteRec & "PrintDateKbnBill=" & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(i, 81).Value & "")) & ", "          '請求書区分
                        strDeleteRec = strDeleteRec & "PrintDateKbnDel=" & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(i, 82).Value & "")) & ", "          '請求書区分　項目削除
                        ' TextYobi1 is replaced by column 74.
                        strDeleteRec = strDeleteRec & "TextYobi1='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 74).Value & "")) & "', "          '備考【全社】
                        ' Overwriting sets TextYobi2 to TextYobi5 and TextYobiBig to empty
                        ' strings, so any values stored in them are cleared.
                        strDeleteRec = strDeleteRec & "TextYobi2='', "          '社員メモ
                        strDeleteRec = strDeleteRec & "TextYobi3='', "
                        strDeleteRec = strDeleteRec & "TextYobi4='', "
                        strDeleteRec = strDeleteRec & "TextYobi5='', "
                        strDeleteRec = strDeleteRec & "TextYobiBig='', "

                        ' Blank date cells set the column to Null. The Null branches end with a
                        ' bare comma and the others with a quote, comma and space; both are valid
                        ' separators before the next assignment.
                        If Trim(FpSpread1.ActiveSheet.Cells(i, 35).Value & "") = "" Then
                            strDeleteRec = strDeleteRec & "Date1=Null,"
                        Else
                            strDeleteRec = strDeleteRec & "Date1='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 35).Value & "")) & "', "
                        End If

                        If Trim(FpSpread1.ActiveSheet.Cells(i, 36).Value & "") = "" Then
                            strDeleteRec = strDeleteRec & "Date2=Null,"
                        Else
                            strDeleteRec = strDeleteRec & "Date2='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 36).Value & "")) & "', "
                        End If

                        If Trim(FpSpread1.ActiveSheet.Cells(i, 37).Value & "") = "" Then
                            strDeleteRec = strDeleteRec & "Date3=Null,"
                        Else
                            strDeleteRec = strDeleteRec & "Date3='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 37).Value & "")) & "', "
                        End If

                        If Trim(FpSpread1.ActiveSheet.Cells(i, 38).Value & "") = "" Then
                            strDeleteRec = strDeleteRec & "Date4=Null,"
                        Else
                            strDeleteRec = strDeleteRec & "Date4='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 38).Value & "")) & "', "
                        End If

                        If Trim(FpSpread1.ActiveSheet.Cells(i, 39).Value & "") = "" Then
                            strDeleteRec = strDeleteRec & "Date5=Null,"
                        Else
                            strDeleteRec = strDeleteRec & "Date5='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 39).Value & "")) & "', "
                        End If

                        ' EtcFlg01 to EtcFlg10 are set from columns 40 to 49 through
                        ' P_GetForDbSetNumber.
                        strDeleteRec = strDeleteRec & "EtcFlg01=" & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(i, 40).Value & "")) & ", "          '予約画面選択フラグ０１
                        strDeleteRec = strDeleteRec & "EtcFlg02=" & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(i, 41).Value & "")) & ", "          '予約画面選択フラグ０２
                        strDeleteRec = strDeleteRec & "EtcFlg03=" & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(i, 42).Value & "")) & ", "          '予約画面選択フラグ０３
                        strDeleteRec = strDeleteRec & "EtcFlg04=" & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(i, 43).Value & "")) & ", "          '予約画面選択フラグ０４
                        strDeleteRec = strDeleteRec & "EtcFlg05=" & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(i, 44).Value & "")) & ", "          '予約画面選択フラグ０５
                        strDeleteRec = strDeleteRec & "EtcFlg06=" & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(i, 45).Value & "")) & ", "          '予約画面選択フラグ０６
                        strDeleteRec = strDeleteRec & "EtcFlg07=" & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(i, 46).Value & "")) & ", "          '予約画面選択フラグ０７
                        strDeleteRec = strDeleteRec & "EtcFlg08=" & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(i, 47).Value & "")) & ", "          '予約画面選択フラグ０８
                        strDeleteRec = strDeleteRec & "EtcFlg09=" & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(i, 48).Value & "")) & ", "          '予約画面選択フラグ０９
                        strDeleteRec = strDeleteRec & "EtcFlg10=" & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(i, 49).Value & "")) & ", "          '予約画面選択フラグ１０

                        ' As in the insert, a blank DateSta or DateEnd cell sets an empty quoted
                        ' value, not Null.
                        strDeleteRec = strDeleteRec & "DateSta01='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 50).Value & "")) & "', "          '予約期間From０１
                        strDeleteRec = strDeleteRec & "DateEnd01='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 51).Value & "")) & "', "          '予約期間To０１
                        strDeleteRec = strDeleteRec & "DateSta02='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 52).Value & "")) & "', "          '予約期間From０２
                        strDeleteRec = strDeleteRec & "DateEnd02='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 53).Value & "")) & "', "          '予約期間To０２
                        strDeleteRec = strDeleteRec & "DateSta03='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 54).Value & "")) & "', "          '予約期間From０３
                        strDeleteRec = strDeleteRec & "DateEnd03='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 55).Value & "")) & "', "          '予約期間To０３
                        strDeleteRec = strDeleteRec & "DateSta04='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 56).Value & "")) & "', "          '予約期間From０４
                        strDeleteRec = strDeleteRec & "DateEnd04='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 57).Value & "")) & "', "          '予約期間To０４
                        strDeleteRec = strDeleteRec & "DateSta05='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 58).Value & "")) & "', "          '予約期間From０５
                        strDeleteRec = strDeleteRec & "DateEnd05='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 59).Value & "")) & "', "          '予約期間To０５
                        strDeleteRec = strDeleteRec & "DateSta06='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 60).Value & "")) & "', "          '予約期間From０６
                        strDeleteRec = strDeleteRec & "DateEnd06='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 61).Value & "")) & "', "          '予約期間To０６
                        strDeleteRec = strDeleteRec & "DateSta07='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 62).Value & "")) & "', "          '予約期間From０７
                        strDeleteRec = strDeleteRec & "DateEnd07='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 63).Value & "")) & "', "          '予約期間To０７
                        strDeleteRec = strDeleteRec & "DateSta08='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 64).Value & "")) & "', "          '予約期間From０８
                        strDeleteRec = strDeleteRec & "DateEnd08='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 65).Value & "")) & "', "          '予約期間To０８
                        strDeleteRec = strDeleteRec & "DateSta09='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 66).Value & "")) & "', "          '予約期間From０９
                        strDeleteRec = strDeleteRec & "DateEnd09='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 67).Value & "")) & "', "          '予約期間To０９
                        strDeleteRec = strDeleteRec & "DateSta10='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 68).Value & "")) & "', "          '予約期間From１０
                        strDeleteRec = strDeleteRec & "DateEnd10='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 69).Value & "")) & "', "          '予約期間To１０

                        ' For overwrite rows, column 84 is used unchanged, because only renumbered
                        ' rows have it rewritten.
                        strDeleteRec = strDeleteRec & "ConvertMemo='" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(i, 84).Value & "")) & "', "          '変換メモ
                        ' The last assignment has no trailing comma because the WHERE clause
                        ' follows directly.
                        strDeleteRec = strDeleteRec & "BillShimeDay=" & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(i, 73).Value & "")) & " "          '請求書締日付
                        ' The row is matched on column 0. An UPDATE that matches no row raises no
                        ' error, so it is still counted and logged as overwritten.
                        strDeleteRec = strDeleteRec & "WHERE CustomerCd= " & P_GetForDbSetNumber(Trim(FpSpread1.ActiveSheet.Cells(i, 0).Value & "")) & " "

                        ' The finished UPDATE becomes this row's single queued statement.
                        strQuueryWk = strDeleteRec

                        ' Overwrites are counted when queued and are not subject to the trial
                        ' limit.
                        intRecCntUp = intRecCntUp + 1

                        ' The log uses the 0-based row index and the code from column 0. Line
                        ' breaks in column 84 become tabs, so each row stays on one log line.
                        strMsgFromFile = strMsgFromFile & i & "行目=◎上書きしました。CD=" & Trim(FpSpread1.ActiveSheet.Cells(i, 0).Value & "") & " MSG=" & vbTab _
                                  & Trim(FpSpread1.ActiveSheet.Cells(i, 84).Value & "").Replace(vbCrLf, vbTab) & vbCrLf

                End Select

                ' strQuueryWk stays empty for an insert skipped by the trial limit or by a zero
                ' code, so nothing is queued for that row.
                If strQuueryWk <> "" Then

                    ' intMax always equals the index of the last queued statement.
                    intMax = intMax + 1

                    ' ReDim Preserve copies the array into a new one each time, growing it by one
                    ' slot per queued statement.
                    ReDim Preserve AryQuery(intMax)
                    ' The statement goes into the last slot, keeping execution in sheet row order.
                    AryQuery(intMax) = strQuueryWk

                End If

            Else

                ' The skip line carries no CD, only the column 84 text with line breaks turned
                ' into tabs.
                strMsgFromFile = strMsgFromFile & i & "行目=×何もしません。MSG=" _
                          & Trim(FpSpread1.ActiveSheet.Cells(i, 84).Value & "").Replace(vbCrLf, vbTab) & vbCrLf

            End If

            ' The first pass leaves Value at the last row index, RowCount minus 1.
            ProgressBar1.Value = i

        Next

        'Access
        AccessCn = PubCnDat.BeginTransaction(IsolationLevel.ReadCommitted)
        ' intWk keeps the first-pass position so that the second pass continues from it instead of
        ' restarting the bar.
        intWk = ProgressBar1.Value

        ' The transaction starts only after every statement has been built, so the lookups made
        ' while building (P_GetMaxValue, P_GetRecCount) run outside it. strAccessWk is a Boolean
        ' that becomes True when a statement fails.
        Dim strAccessWk As Boolean = False

        ' With nothing queued, UBound is 0, the loop does not run, and an empty transaction is
        ' committed.
        For i = 1 To UBound(AryQuery)

            ' Each statement gets its own command. A failure stops the loop, and the transaction
            ' is rolled back below.
            Try

                'UPDATE実行
                AccsessCmd = New OleDbCommand(AryQuery(i), PubCnDat)
                ' With OleDb, a command on a connection that has a pending transaction must carry
                ' that transaction, or ExecuteNonQuery throws.
                AccsessCmd.Transaction = AccessCn

                ' The affected-row count is discarded, which is why an UPDATE that matches nothing
                ' passes unnoticed.
                AccsessCmd.ExecuteNonQuery()

                ' The command is disposed on success here. On failure, the Catch block disposes it
                ' instead.
                AccsessCmd.Dispose()

            Catch ex As Exception

                ' When ExecuteNonQuery throws, the Dispose above is skipped, so the command is
                ' released here.
                If AccsessCmd IsNot Nothing Then AccsessCmd.Dispose()
                ' The message includes the failing SQL text so the user can see which row's
                ' statement failed.
                S_MsgBox(ex.Message.ToString & vbCrLf & "P_Update Error" & vbCrLf & AryQuery(i), "S", 1)
                ' The same text goes to S_DebugPrintCommon.
                S_DebugPrintCommon(ex.Message.ToString & "P_Update Error" & vbCrLf & AryQuery(i))
                ' The flag makes the code after the loop roll back, which also undoes statements
                ' that already ran in this batch.
                strAccessWk = True
                ' No later statement is attempted after the first failure.
                Exit For

            End Try

            ' The bar continues from the first pass's end, one step per executed statement.
            ProgressBar1.Value = intWk + i

        Next

        ' The counts, the overflow message and a True result follow only a commit. After a
        ' rollback the method returns False.
        If strAccessWk = False Then

            ' The commit comes first; the summary and the overflow handling follow it.
            AccessCn.Commit()

            ' Since every queued statement ran, the counts now match what was written. Both are
            ' zero only when nothing was queued.
            If intRecCntAdd = 0 And intRecCntUp = 0 Then
                lblInfo.Text = "追加、上書 対象件数は ０ 件でした。"
                ' ObjStrUpdMsg mirrors the label text each time the label changes.
                ObjStrUpdMsg = lblInfo.Text
            Else

                ' The add count replaces the label text.
                If intRecCntAdd > 0 Then
                    lblInfo.Text = intRecCntAdd & " 件 追加しました。"
                    ObjStrUpdMsg = lblInfo.Text
                End If

                ' The overwrite count is appended after two spaces. For example, 3 inserts and 2
                ' overwrites give "3 件 追加しました。  2 件 上書きしました。".
                If intRecCntUp > 0 Then
                    lblInfo.Text = lblInfo.Text & "  " & intRecCntUp & " 件 上書きしました。"
                    ObjStrUpdMsg = lblInfo.Text
                End If

            End If

            ' Overflow is reported only after a successful commit. Rows over the limit were
            ' skipped, not written.
            If blnOver = True Then
                ' This message comes after the summary label has already been set, so both are
                ' shown.
                S_MsgBox("管理機能の限界を超えました。" & vbCrLf _
                       & "これ以上のデータは追加できません。" & vbCrLf _
                       & "追加できないデータが発生しました。", "S", 1)

                ' PubStrCtrl001 and PubStrLogMemo are set before S_PutLogCP8DB011Control is
                ' called, which happens only on the overflow path.
                PubStrCtrl001 = "ER"
                ' The memo compares the last counter value with Integer.MaxValue.
                PubStrLogMemo = Me.Name.ToString & ":顧客マスタCD限界値オーバー" & lngWkCstCd & " > " & CLng(Integer.MaxValue)
                ' This control log entry is written after the commit and independently of the text
                ' log file below.
                S_PutLogCP8DB011Control()
            End If

            ' The bar is filled only on the commit path. After a rollback it stays where the
            ' failing statement stopped it.
            ProgressBar1.Value = ProgressBar1.Maximum

            ' This is the only path that returns True. A failed database open and a rollback both
            ' leave the initial False.
            P_Update = True

        Else

            ' After the rollback, nothing from this batch remains in the database, and this call
            ' leaves lblInfo unchanged.
            AccessCn.Rollback()

        End If

        ' The connection is closed only if this call opened it. A connection that was already open
        ' stays open for the caller.
        If blnClose = True Then
            ' The close runs after the commit or rollback, so the transaction is finished before
            ' the connection goes.
            S_JetMdbCloseDataMdb()
        End If

        ' The log is written whether the batch was committed or rolled back. Its per-row lines
        ' were built during the first pass, so after a rollback they still read as added or
        ' overwritten. The row numbers in the log are 0-based sheet indices.
        If strMsgFromFile <> "" Then
            ' The accumulated text, header and per-row lines, is written to the log path built at
            ' the start.
            S_PutTextData(strLogFile, strMsgFromFile, False)
            ' The log path is appended to ObjStrUpdMsg. After a rollback, this call has not set
            ' ObjStrUpdMsg, so the path is appended to whatever it already held.
            ObjStrUpdMsg = ObjStrUpdMsg & vbCrLf & vbCrLf & "ログファイルを　" & strLogFile & " に出力しました。"
        End If

' A failed open jumps here and skips the transaction, the log and the close. None is needed,
' because nothing was opened.
ERROR_EXIT:

    End Function

    ''' <summary>数値項目のSQL表記（数値以外は文字列リテラル）</summary>
    Private Function P_GetForDbSetNumber(ByVal strValue As String) As String
        ' decWk receives the parsed value only because TryParse requires an output variable. The
        ' value itself is never used.
        Dim decWk As Decimal
        ' Only a plain decimal is emitted unquoted. A sign and a decimal point are allowed, but
        ' not spaces, thousands separators or an exponent, and the invariant culture fixes the
        ' point as a period. For example, "-12.5" gives -12.5, while "1,000" and "1e3" come back
        ' quoted, as does a blank cell, which fails to parse.
        If Decimal.TryParse(strValue, _
                            Globalization.NumberStyles.AllowLeadingSign Or Globalization.NumberStyles.AllowDecimalPoint, _
                            Globalization.CultureInfo.InvariantCulture, decWk) Then
            ' The input text is returned as given, not the parsed value, so "007" stays 007 and
            ' "1.50" stays 1.50 in the SQL. Callers trim first because leading or trailing spaces
            ' would fail the parse.
            Return strValue
        End If
        ' Anything that fails the parse, such as "abc" or "12 5", is passed through
        ' P_GetForDbSetString and wrapped in single quotes, so the database receives it as text.
        Return "'" & P_GetForDbSetString(strValue) & "'"
    End Function

#End Region

End Class
