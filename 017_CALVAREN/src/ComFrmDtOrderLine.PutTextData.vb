Imports System.Data.OleDb

Partial Public Class ComFrmDtOrderLine
    Inherits System.Windows.Forms.Form

    ' ******************************************************************************
    '  機能      : テキストファイルを出力する
    '  返り値    : True:成功  False:失敗
    '  機能説明  : 
    '  引数      : [IN]InStrDir:対象フォルダ 
    '  備考      : 
    ' ******************************************************************************
    Private Function P_PutTextData(ByVal InStrDir As String) As Boolean

        ' Writes the orders returned by ObjNowSqlString to the HanD file, their detail lines to
        ' HanM and their payments to HanP, all as tab-separated UTF-16 text in InStrDir, creating
        ' the folder if needed. Returns True only when every order was read and the summary was
        ' shown. A folder error, declining the overwrite prompt or any exception returns False.
        Dim intI As Integer
        ' intJ is never reset per order, so the HanM count in the summary is the total across
        ' every exported order, not the count for the last one.
        Dim intJ As Integer
        ' intK likewise runs across the whole export, so the payment header test sees 0 only once,
        ' before the first payment row of any order.
        Dim intK As Integer
        ' intL is only the index of the header-building loops, walking strFields from 0 to its
        ' upper bound; it has no meaning outside them.
        Dim intL As Integer
        ' blnRtn is the value handed back at Exit_Function. Every early GoTo and every caught
        ' exception leaves it at the False set at the start.
        Dim blnRtn As Boolean
        Dim strDir As String
        ' Slot 0 is HanD, 1 is HanM and 2 is HanP. The same index is used for the overwrite check,
        ' for opening each writer and in the summary text, so all three places must stay in step
        ' if a file is added or reordered.
        Dim strFile(2) As String

        ' strBuffer serves four jobs in turn: the folder error text, the overwrite question, each
        ' output line and the closing summary. Each job starts by assigning it afresh, so nothing
        ' from an earlier job leaks into a later one.
        Dim strBuffer As String
        ' StrSQL, StrFROM, STrWHERE and StrORDERBY are rebuilt twice per order, first for the
        ' detail query and then for the payment query. Each piece is reassigned before StrSQLAll
        ' is joined, so no text carries over between the two.
        Dim StrSQL As String
        Dim StrFROM As String
        Dim STrWHERE As String
        Dim StrORDERBY As String
        ' StrSQLAll holds the finished text for one per-order command and is overwritten for the
        ' next.
        Dim StrSQLAll As String

        ' strFields receives a header list split on commas just before that header is written, so
        ' no header name can itself contain a comma.
        Dim strFields() As String

        ' objCmd runs the order query once. Its reader objDR stays open across the whole main loop
        ' while the per-order commands run on the same connection, and it is closed only after the
        ' HanD writer.
        Dim objCmd As OleDbCommand
        Dim objDR As OleDbDataReader

        ' All three writers stay open for the whole export, because each pass of the main loop
        ' writes one HanD row and then that order's HanM and HanP rows before moving to the next
        ' order.
        Dim stwW As System.IO.StreamWriter
        Dim stwWMeisai As System.IO.StreamWriter
        Dim stwWNyukin As System.IO.StreamWriter

        ' The detail and payment commands and readers are created anew for every order and are
        ' closed or disposed at the end of that order's pass.
        Dim objCmdMeisai As OleDbCommand
        Dim objDRMeisai As OleDbDataReader
        Dim objCmdNyukin As OleDbCommand
        Dim objDRNyukin As OleDbDataReader

        ' 返り値バッファー
        blnRtn = False

        strDir = ""
        ' The mode-0 form of the folder is the one checked by Dir and created by MkDir below.
        strDir = MjComStringProc.P_GetPathNameChange(InStrDir, 0)

        '-- フォルダが存在なし場合には作成
        If Dir(strDir, vbDirectory) = "" Then
            ' Dir with vbDirectory returns "" when nothing matches, so the folder is created only
            ' when missing; an existing folder is used as it is.
            Try
                ' MkDir throws when the folder cannot be made, and the Catch below turns that into
                ' a message and a False result.
                MkDir(strDir)
            Catch exc As Exception
                ' エラーが発生した場合

                strBuffer = "出力先のフォルダ作成に失敗しました。" & vbCrLf
                strBuffer = strBuffer & "出力先にフォルダ作成の権限が無い可能性があります。" & vbCrLf
                strBuffer = strBuffer & "コンピュータに詳しい担当者（システム管理者等）に相談して下さい。" & vbCrLf
                strBuffer = strBuffer & "P_FileBackUpWeekly 1" & vbCrLf
                ' The exception text comes last, after the fixed advice lines, so the system's own
                ' reason sits at the bottom of the box.
                strBuffer = strBuffer & exc.Message.ToString

                ' メッセージボックスの表示
                ComMjMsgBox.S_MsgBox(strBuffer, "S", 1)
                ' Leaving here returns False before any file is opened, so nothing is written.
                GoTo Exit_Function
            End Try
        End If

        ' The mode-1 result is joined directly to the file names, so it has to end with the folder
        ' separator.
        strDir = MjComStringProc.P_GetPathNameChange(strDir, 1)

        ' 出力ファイルの設定
        strFile(0) = strDir + "HanD" + MjComStringProc.P_GetDayOfNow(120) + ".csv"
        ' The detail file name uses the same folder and the same P_GetDayOfNow format code 120 as
        ' HanD; only the HanM prefix differs.
        strFile(1) = strDir + "HanM" + MjComStringProc.P_GetDayOfNow(120) + ".csv"
        ' HanP follows the same pattern. The three prefixes are what tell orders, details and
        ' payments apart in the output folder.
        strFile(2) = strDir + "HanP" + MjComStringProc.P_GetDayOfNow(120) + ".csv"

        ' ファイルが既に存在する場合は警告する
        strBuffer = ""
        ' Each check only adds text to strBuffer; nothing is asked until all three names have been
        ' checked.
        If Dir(strFile(0), FileAttribute.Normal) <> "" Then
            ' Dir returns the file name when a matching file exists and "" otherwise. Each found
            ' file adds its full path, the warning and a blank line; for example, if only the HanM
            ' file exists, the question lists just that one path.
            strBuffer = strBuffer & strFile(0) & vbCrLf & "は既に存在しています。" & vbCrLf & "既存ファイルは新しいデータで上書き削除されますが、" & vbCrLf & "よろしいですか？" & vbCrLf & vbCrLf
        End If
        If Dir(strFile(1), FileAttribute.Normal) <> "" Then
            strBuffer = strBuffer & strFile(1) & vbCrLf & "は既に存在しています。" & vbCrLf & "既存ファイルは新しいデータで上書き削除されますが、" & vbCrLf & "よろしいですか？" & vbCrLf & vbCrLf
        End If
        If Dir(strFile(2), FileAttribute.Normal) <> "" Then
            ' The last entry has no trailing blank lines because nothing can follow it. The + here
            ' joins two strings exactly as & does.
            strBuffer = strBuffer + strFile(2) & vbCrLf & "は既に存在しています。" & vbCrLf & "既存ファイルは新しいデータで上書き削除されますが、" & vbCrLf & "よろしいですか？"
        End If

        ' All existing files are listed in one question. Declining shows a message and returns
        ' False before any writer opens, so the existing files are left untouched.
        If strBuffer <> "" Then
            ' A False answer from P_MsgYorN means the user did not agree to overwrite, and the
            ' export ends before any writer is created.
            If ComMjMsgBox.P_MsgYorN(strBuffer, 1, 1) = False Then
                ''-- メッセージ表示
                ComMjMsgBox.S_MsgBox("中止しました。2", "I", 1)
                ''-- プロシージャの終了
                GoTo Exit_Function
            End If

        End If

        ' Any exception from opening the writers or running the main query goes to the outer
        ' Catch, which shows the message and returns False.
        Try

            ' The "unicode" encoding is UTF-16 little-endian. Passing False means each existing
            ' file is overwritten from the start. Each writer truncates its file as it opens, so
            ' if a later writer fails to open, the earlier files have already been emptied. The
            ' files carry a .csv name, but the separator is a tab.
            stwW = New System.IO.StreamWriter(strFile(0), False, System.Text.Encoding.GetEncoding("unicode"))
            ' The detail and payment writers use the same encoding and overwrite mode as the order
            ' writer, so all three files are read the same way.
            stwWMeisai = New System.IO.StreamWriter(strFile(1), False, System.Text.Encoding.GetEncoding("unicode"))
            stwWNyukin = New System.IO.StreamWriter(strFile(2), False, System.Text.Encoding.GetEncoding("unicode"))

            '-- SQL作成  オーダーテーブル
            objCmd = New OleDbCommand(ObjNowSqlString, ComMjOLE.PubCnDat)
            ' If the query itself fails, the outer Catch is reached after all three writers have
            ' opened, so the three files exist but hold nothing.
            objDR = objCmd.ExecuteReader

            ' Errors raised while reading or writing rows reach only the debug print. No message
            ' box or summary is shown, and the function returns False. Execution then continues to
            ' the Close calls below, so rows written before the error stay in the files.
            Try

                ' intI, intJ and intK count data rows only, never header lines. Each also serves
                ' as the "header not yet written" flag for its file. intJ and intK run across all
                ' orders, so the detail and payment headers are written once, just ahead of the
                ' first detail or payment row of any order.
                intI = 0
                intJ = 0
                intK = 0

                ' レコードが取得できた場合

                While objDR.Read

                    ' intI is 0 only before the first order row, so the header goes out once. When
                    ' the query returns no rows the header is never written, HanD stays empty, and
                    ' the summary reports 0 for all three files.
                    If intI = 0 Then
                        ' Field
                        Select Case ComMjVariable.PubIntProductOfKind
                            Case 2 '販売管理 
                                strFields = "受注No,見積日付,見積書出力日付,希望納期,受注日付,請求日付,売上日付,納品書出力日付,請求書出力日付,入金方法,入金予定日付,入金完了日付,入金額累計,合計金額,金額,課税対象額,非課税対象額,課税対象原価計,非課税対象原価計,消費税率,税区分,端数処理,消費税,値引計,原価計,顧客番号,顧客名,備考,社外秘備考,担当者,担当者CD,顧客区分,請求区分,請求先CD,請求先請求区分,売上区分".Split(","c)
                            Case 4 '販売一般 
                                strFields = "受注No,見積日付,見積書出力日付,希望納期,受注日付,請求日付,売上日付,納品書出力日付,請求書出力日付,入金方法,入金予定日付,入金完了日付,様式種類,入金額累計,合計金額,金額,課税対象額,非課税対象額,課税対象原価計,非課税対象原価計,消費税率,税区分,端数処理,消費税,技術料計,部品代計,その他計,税金保険計,値引計,原価計,技術料原価計,部品代原価計,その他原価計,税金保険原価計,顧客番号,顧客名,備考,社外秘備考,担当者,担当者CD,販売区分,顧客区分,請求区分,請求先CD,請求先請求区分,売上区分".Split(","c)
                            Case 3 '官公庁 
                                strFields = "受注No,見積日付,見積書出力日付,希望納期,受注日付,請求日付,売上日付,納品書出力日付,請求書出力日付,入金方法,入金予定日付,入金完了日付,入金額累計,合計金額,金額,課税対象額,非課税対象額,課税対象原価計,非課税対象原価計,消費税率,税区分,端数処理,消費税,値引計,原価計,顧客番号,顧客名,備考,社外秘備考,担当者,担当者CD,顧客区分,請求区分,請求先CD,請求先請求区分,売上区分".Split(","c)
                            Case Else
                                strFields = "受注No,見積日付,見積書出力日付,希望納期,受注日付,請求日付,売上日付,納品書出力日付,請求書出力日付,入金方法,入金予定日付,入金完了日付,入金額累計,合計金額,金額,課税対象額,非課税対象額,課税対象原価計,非課税対象原価計,消費税率,税区分,端数処理,消費税,値引計,原価計,顧客番号,顧客名,備考,社外秘備考,担当者,担当者CD,顧客区分,請求区分,請求先CD,請求先請求区分,売上区分".Split(","c)
                        End Select

                        ' strBuffer is cleared so the header loop can tell the first name from the
                        ' rest by the empty-string test.
                        strBuffer = ""

                        ' Fields are joined by tabs with no tab before the first. The strBuffer =
                        ' "" test works only because every header name is non-empty.
                        For intL = 0 To UBound(strFields)

                            If strBuffer = "" Then
                                ' Header names pass through P_GetForCsvSetStringTabSeparate, the
                                ' same routine used for data values, so header and data fields are
                                ' prepared alike.
                                strBuffer = MjComStringProc.P_GetForCsvSetStringTabSeparate(strFields(intL) & "")
                            Else
                                ' Only names after the first get a tab in front, so the header
                                ' line has neither a leading nor a trailing tab.
                                strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(strFields(intL) & "")
                            End If

                        Next
                        ''-- CSV形式で一覧を保存
                        stwW.WriteLine(strBuffer)

                    End If

                    ' intI is raised before the row is built, so the masking tests below see the
                    ' 1-based number of the order row. The first order is row 1, never row 0.
                    intI += 1

                    ' At this point strBuffer still holds the header or the previous order's last
                    ' detail or payment line, so it must be cleared before the new row is built.
                    strBuffer = ""
                    ' Kind 4 builds the 46-column row in the same order as its header list. Any
                    ' column added here needs its name added to the Case 4 list at the same
                    ' position.
                    If ComMjVariable.PubIntProductOfKind = 4 Then
                        ' In the evaluation edition each column is replaced by a placeholder on a
                        ' few fixed row numbers and on every row from a threshold on, with the
                        ' pattern shifted from column to column. For example, 受注No is masked on
                        ' rows 10, 20, 30 and 40 onward, 見積日付 on rows 11, 21, 31 and 41 onward,
                        ' and 入金予定日付 from row 35 on. The highest threshold is 49, so from row 49
                        ' on every column except 売上区分 carries a placeholder.
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 10 Or intI = 20 Or intI = 30 Or intI >= 40) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("受注No 評価版です。")
                        Else
                            ' The first real value goes in with no leading tab, matching the
                            ' header line, which also starts without one.
                            strBuffer = strBuffer & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("OrderNo").ToString & "")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 11 Or intI = 21 Or intI = 31 Or intI >= 41) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("見積日付 評価版です。")
                        Else
                            ' Every column after the first brings its own leading tab, whether it
                            ' carries the real value or the placeholder, so the column count is
                            ' the same either way.
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("DateEstimate").ToString & "")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 12 Or intI = 22 Or intI = 32 Or intI >= 42) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("見積書出力日付 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("DatePrintEstimate").ToString & "")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 13 Or intI = 23 Or intI = 33 Or intI >= 43) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("希望納期 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("DateNoki").ToString & "")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 14 Or intI = 24 Or intI = 34 Or intI >= 44) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("受注日付 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("DateOrder").ToString & "")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 15 Or intI = 25 Or intI = 35 Or intI >= 45) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("請求日付 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("DateSeikyu").ToString & "")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 16 Or intI = 26 Or intI = 36 Or intI >= 46) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("売上日付 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("DateSaled").ToString & "")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 17 Or intI = ObjSpdColMax Or intI = 37 Or intI >= 47) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("納品書出力日付 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("DatePrintNohinsho").ToString & "")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 18 Or intI = 28 Or intI = 38 Or intI >= 48) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("請求書出力日付 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("DatePrintSeikyusho").ToString & "")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 19 Or intI = 29 Or intI = 39 Or intI >= 49) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("入金方法 評価版です。")
                        Else
                            ' NyukinKbn goes through the same P_TransComboConst_NyukinKbn(0, ...)
                            ' lookup as the 入金区分 column of the payment file, so both files show
                            ' the same wording.
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(ComMjComboBox.P_TransComboConst_NyukinKbn(0, objDR("NyukinKbn").ToString & ""))
                        End If
                        ' 入金予定日付 starts a second run of patterns at 5, 15, 25 and 35 onward, each
                        ' later column shifted by one. Rows 1 to 4 match no pattern, so in the
                        ' evaluation edition they show every value except 顧客名 and 備考. Row 15, for
                        ' example, masks 請求日付, 入金予定日付, 消費税率 and 部品代計 besides those two.
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 5 Or intI = 15 Or intI = 25 Or intI >= 35) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("入金予定日付 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("DateNyukinYotei").ToString & "")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 6 Or intI = 16 Or intI = 26 Or intI >= 36) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("入金完了日付 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("DateNyukinKanryo").ToString & "")
                        End If

                        ' 様式種類 exists only in this kind-4 layout, so from here on each column sits
                        ' one place further right than the same name in the Else layout.
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 7 Or intI = 17 Or intI = ObjSpdColMax Or intI >= 37) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("様式種類 評価版です。")
                        Else
                            ' Only ReportType "0" exports as 車両整備; any other value, including
                            ' NULL, exports as 販売一般. These fixed words are appended without
                            ' P_GetForCsvSetStringTabSeparate.
                            If objDR("ReportType").ToString = "0" Then
                                strBuffer = strBuffer & vbTab & "車両整備"
                            Else
                                strBuffer = strBuffer & vbTab & "販売一般"
                            End If
                        End If

                        If (ComMjVariable.PubBlnDemo = True) And (intI = 8 Or intI = 18 Or intI = 28 Or intI >= 38) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("入金額累計 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("TotalNyukinGaku").ToString & "")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 9 Or intI = 19 Or intI = 29 Or intI >= 39) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("合計金額 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("TotalGokeiGaku").ToString & "")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 10 Or intI = 20 Or intI = 30 Or intI >= 40) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("金額 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("TotalZeinukiGaku").ToString & "")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 11 Or intI = 21 Or intI = 31 Or intI >= 41) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("課税対象額 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("TotalKazeiTaishoGaku").ToString & "")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 12 Or intI = 22 Or intI = 32 Or intI >= 42) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("非課税対象額 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("TotalHikazeiTaishoGaku").ToString & "")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 13 Or intI = 23 Or intI = 33 Or intI >= 43) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("課税対象原価計 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("TotalKazeiTaishoGakuGenka").ToString & "")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 14 Or intI = 24 Or intI = 34 Or intI >= 44) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("非課税対象原価計 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("TotalHikazeiTaishoGakuGenka").ToString & "")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 15 Or intI = 25 Or intI = 35 Or intI >= 45) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("消費税率 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("TaxRitsu").ToString & "")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 16 Or intI = 26 Or intI = 36 Or intI >= 46) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("税区分 評価版です。")
                        Else

                            ' Only TaxKbn "0" exports as 外税; every other value, including NULL,
                            ' exports as 内税.
                            If objDR("TaxKbn").ToString = "0" Then
                                strBuffer = strBuffer & vbTab & "外税"
                            Else
                                strBuffer = strBuffer & vbTab & "内税"
                            End If
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 17 Or intI = ObjSpdColMax Or intI = 37 Or intI >= 47) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("端数処理 評価版です。")
                        Else
                            ' TaxHasuShori "0" exports as 切捨て and "1" as 四捨五入. Every other value,
                            ' including NULL, falls through to 切り上げ.
                            If objDR("TaxHasuShori").ToString = "0" Then
                                strBuffer = strBuffer & vbTab & "切捨て"
                            ElseIf objDR("TaxHasuShori").ToString = "1" Then
                                strBuffer = strBuffer & vbTab & "四捨五入"
                            Else
                                strBuffer = strBuffer & vbTab & "切り上げ"
                            End If
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 18 Or intI = 28 Or intI = 38 Or intI >= 48) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("消費税 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("TotalTaxGaku").ToString & "")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 19 Or intI = 29 Or intI = 39 Or intI >= 49) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("技術料計 評価版です。")
                        Else
                            ' 技術料計 through 税金保険計, and the four matching cost columns further on,
                            ' exist only in the kind-4 layout; each goes through the common
                            ' formatting routine with no lookup.
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("TotalGijutsu").ToString & "")
                        End If
                        ' 部品代計 reuses the 5, 15, 25 and 35-onward pattern of 入金予定日付, so those two
                        ' columns are masked on the same rows.
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 5 Or intI = 15 Or intI = 25 Or intI >= 35) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("部品代計 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("TotalBuhin").ToString & "")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 6 Or intI = 16 Or intI = 26 Or intI >= 36) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("その他計 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("TotalSonota").ToString & "")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 7 Or intI = 17 Or intI = ObjSpdColMax Or intI >= 37) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("税金保険計 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("TotalZeiHoken").ToString & "")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 8 Or intI = 18 Or intI = 28 Or intI >= 38) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("値引計 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("TotalNebiki").ToString & "")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 9 Or intI = 19 Or intI = 29 Or intI >= 39) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("原価計 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("TotalGenka").ToString & "")
                        End If

                        If (ComMjVariable.PubBlnDemo = True) And (intI = 10 Or intI = 20 Or intI = 30 Or intI >= 40) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("技術料原価計 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("TotalGijutsuGenka").ToString & "")
                        End If
                        ' From 技術料原価計 through the billing block, every masked column shares the
                        ' 10, 20, 30 and 40-onward pattern.
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 10 Or intI = 20 Or intI = 30 Or intI >= 40) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("部品代原価計 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("TotalBuhinGenka").ToString & "")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 10 Or intI = 20 Or intI = 30 Or intI >= 40) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("その他原価計 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("TotalSonotaGenka").ToString & "")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 10 Or intI = 20 Or intI = 30 Or intI >= 40) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("税金保険原価計 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("TotalZeiHokenGenka").ToString & "")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 10 Or intI = 20 Or intI = 30 Or intI >= 40) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("顧客番号 評価版です。")
                        Else
                            ' 顧客番号 is exported as stored; in the evaluation edition it is masked
                            ' only on the pattern rows, unlike 顧客名 just below.
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("CustomerCd").ToString & "")
                        End If
                        ' Customer name and notes are replaced on every row in the evaluation
                        ' edition, not only on the pattern rows.
                        If ComMjVariable.PubBlnDemo = False Then
                            ' The column is read under the name CutomerName, exactly as the order
                            ' query must supply it; a different name in that query would make this
                            ' lookup throw.
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("CutomerName").ToString & "")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("顧客名 評価版です。")
                        End If
                        If ComMjVariable.PubBlnDemo = False Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("Notes").ToString & "")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("評価版です。備考")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 10 Or intI = 20 Or intI = 30 Or intI >= 40) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("社外秘備考 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("NotesSecret").ToString & "")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 10 Or intI = 20 Or intI = 30 Or intI >= 40) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("担当者 評価版です。")
                        Else
                            ' StaffName and StaffCd go out as two separate columns, 担当者 and then
                            ' 担当者CD, each masked on the same rows.
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("StaffName").ToString & "")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 10 Or intI = 20 Or intI = 30 Or intI >= 40) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("担当者CD 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("StaffCd").ToString & "")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 10 Or intI = 20 Or intI = 30 Or intI >= 40) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("販売区分 評価版です。")
                        Else
                            ' 販売区分 appears only in the kind-4 layout. HanbaiKbn goes through
                            ' P_TransComboConst_HanbaiKbn first, so the file carries whatever that
                            ' lookup returns rather than the raw value.
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(ComMjComboBox.P_TransComboConst_HanbaiKbn(objDR("HanbaiKbn").ToString & ""))
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 10 Or intI = 20 Or intI = 30 Or intI >= 40) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("顧客区分 評価版です。")
                        Else
                            ' 顧客区分 is looked up through P_GetTransCommon with 16 as the first
                            ' argument, while the billing columns below pass "12", so the two
                            ' kinds of code are translated separately.
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(MjComTranslator.P_GetTransCommon(16, objDR("KbnCustomer").ToString & "", 0)) ''-- 共通名称テーブル(CommonMstT)
                        End If

                        ' This block always emits exactly three columns (請求区分, 請求先CD, 請求先請求区分), so
                        ' the row keeps the header's width. BillKubun 0, 1, blank or NULL all
                        ' export the name for code 1 followed by two empty columns. BillKubun 2
                        ' exports the name for code 2 followed by two empty columns. Only 3 fills
                        ' 請求先CD and the name for BillKubun2. Any other value gives three empty
                        ' columns.
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 10 Or intI = 20 Or intI = 30 Or intI >= 40) Then
                            ' In the masked case all three billing columns are replaced together,
                            ' so a masked row keeps the same width as an unmasked one.
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("請求区分 評価版です。")
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("請求先CD 評価版です。")
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("請求先請求区分 評価版です。")
                        Else

                            ' A NULL column becomes "" through ToString, and Trim removes padding,
                            ' so a blank BillKubun is treated exactly like "1".
                            If (Trim(objDR("BillKubun").ToString & "") = "1") Or (Trim(objDR("BillKubun").ToString & "") = "0") Or (Trim(objDR("BillKubun").ToString & "") = "") Then
                                strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(MjComTranslator.P_GetTransCommon("12", "1", 0)) ''-- 共通名称テーブル(CommonMstT)
                                ' The two bare tabs stand for an empty 請求先CD and an empty 請求先請求区分;
                                ' dropping either one would shift 売上区分 left and break the column
                                ' count against the header.
                                strBuffer = strBuffer & vbTab
                                strBuffer = strBuffer & vbTab
                            ElseIf Trim(objDR("BillKubun").ToString & "") = "2" Then
                                strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(MjComTranslator.P_GetTransCommon("12", "2", 0)) ''-- 共通名称テーブル(CommonMstT)
                                strBuffer = strBuffer & vbTab
                                strBuffer = strBuffer & vbTab
                            ElseIf Trim(objDR("BillKubun").ToString & "") = "3" Then
                                strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(MjComTranslator.P_GetTransCommon("12", "3", 0)) ''-- 共通名称テーブル(CommonMstT)
                                ' BillingCd is exported as stored, with no lookup, and only this
                                ' case fills the 請求先CD column.
                                strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("BillingCd").ToString & "")
                                ' BillKubun2 goes through the same "12" lookup as BillKubun
                                ' itself, so both billing kind columns use the same wording.
                                strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(MjComTranslator.P_GetTransCommon("12", objDR("BillKubun2").ToString & "", 0)) ''-- 共通名称テーブル(CommonMstT)
                            Else
                                ' An unrecognised BillKubun still produces three empty columns,
                                ' keeping 売上区分 in its place.
                                strBuffer = strBuffer & vbTab
                                strBuffer = strBuffer & vbTab
                                strBuffer = strBuffer & vbTab
                            End If
                        End If

                    Else

                        ' This layout serves every kind except 4. It has the kind-4 columns minus
                        ' 様式種類, the four subtotals, the four subtotal costs and 販売区分, leaving 36.
                        ' Each remaining column keeps the mask pattern it has in the kind-4
                        ' layout, so row 15 here masks 請求日付, 入金予定日付 and 消費税率 besides 顧客名 and 備考.
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 10 Or intI = 20 Or intI = 30 Or intI >= 40) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("受注No 評価版です。")
                        Else
                            strBuffer = strBuffer & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("OrderNo").ToString & "")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 11 Or intI = 21 Or intI = 31 Or intI >= 41) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("見積日付 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("DateEstimate").ToString & "")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 12 Or intI = 22 Or intI = 32 Or intI >= 42) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("見積書出力日付 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("DatePrintEstimate").ToString & "")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 13 Or intI = 23 Or intI = 33 Or intI >= 43) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("希望納期 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("DateNoki").ToString & "")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 14 Or intI = 24 Or intI = 34 Or intI >= 44) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("受注日付 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("DateOrder").ToString & "")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 15 Or intI = 25 Or intI = 35 Or intI >= 45) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("請求日付 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("DateSeikyu").ToString & "")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 16 Or intI = 26 Or intI = 36 Or intI >= 46) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("売上日付 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("DateSaled").ToString & "")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 17 Or intI = ObjSpdColMax Or intI = 37 Or intI >= 47) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("納品書出力日付 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("DatePrintNohinsho").ToString & "")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 18 Or intI = 28 Or intI = 38 Or intI >= 48) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("請求書出力日付 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("DatePrintSeikyusho").ToString & "")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 19 Or intI = 29 Or intI = 39 Or intI >= 49) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("入金方法 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(ComMjComboBox.P_TransComboConst_NyukinKbn(0, objDR("NyukinKbn").ToString & ""))
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 5 Or intI = 15 Or intI = 25 Or intI >= 35) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("入金予定日付 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("DateNyukinYotei").ToString & "")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 6 Or intI = 16 Or intI = 26 Or intI >= 36) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("入金完了日付 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("DateNyukinKanryo").ToString & "")
                        End If


                        ' With no 様式種類 in this layout, 入金額累計 follows 入金完了日付 directly.
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 8 Or intI = 18 Or intI = 28 Or intI >= 38) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("入金額累計 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("TotalNyukinGaku").ToString & "")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 9 Or intI = 19 Or intI = 29 Or intI >= 39) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("合計金額 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("TotalGokeiGaku").ToString & "")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 10 Or intI = 20 Or intI = 30 Or intI >= 40) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("金額 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("TotalZeinukiGaku").ToString & "")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 11 Or intI = 21 Or intI = 31 Or intI >= 41) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("課税対象額 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("TotalKazeiTaishoGaku").ToString & "")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 12 Or intI = 22 Or intI = 32 Or intI >= 42) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("非課税対象額 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("TotalHikazeiTaishoGaku").ToString & "")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 13 Or intI = 23 Or intI = 33 Or intI >= 43) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("課税対象原価計 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("TotalKazeiTaishoGakuGenka").ToString & "")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 14 Or intI = 24 Or intI = 34 Or intI >= 44) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("非課税対象原価計 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("TotalHikazeiTaishoGakuGenka").ToString & "")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 15 Or intI = 25 Or intI = 35 Or intI >= 45) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("消費税率 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("TaxRitsu").ToString & "")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 16 Or intI = 26 Or intI = 36 Or intI >= 46) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("税区分 評価版です。")
                        Else

                            ' Same rule as the kind-4 layout: only TaxKbn "0" is 外税.
                            If objDR("TaxKbn").ToString = "0" Then
                                strBuffer = strBuffer & vbTab & "外税"
                            Else
                                strBuffer = strBuffer & vbTab & "内税"
                            End If
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 17 Or intI = ObjSpdColMax Or intI = 37 Or intI >= 47) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("端数処理 評価版です。")
                        Else
                            ' Same three-way mapping of TaxHasuShori as in the kind-4 layout, with
                            ' the fixed words appended raw.
                            If objDR("TaxHasuShori").ToString = "0" Then
                                strBuffer = strBuffer & vbTab & "切捨て"
                            ElseIf objDR("TaxHasuShori").ToString = "1" Then
                                strBuffer = strBuffer & vbTab & "四捨五入"
                            Else
                                strBuffer = strBuffer & vbTab & "切り上げ"
                            End If
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 18 Or intI = 28 Or intI = 38 Or intI >= 48) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("消費税 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("TotalTaxGaku").ToString & "")
                        End If
                        ' 値引計 follows 消費税 directly because the four subtotal columns are absent
                        ' here; its mask pattern of 8, 18, 28 and 38 onward is unchanged.
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 8 Or intI = 18 Or intI = 28 Or intI >= 38) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("値引計 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("TotalNebiki").ToString & "")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 9 Or intI = 19 Or intI = 29 Or intI >= 39) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("原価計 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("TotalGenka").ToString & "")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 10 Or intI = 20 Or intI = 30 Or intI >= 40) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("顧客番号 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("CustomerCd").ToString & "")
                        End If

                        ' As in the kind-4 layout, 顧客名 and 備考 are masked on every row of the
                        ' evaluation edition.
                        If ComMjVariable.PubBlnDemo = False Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("CutomerName").ToString & "")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("顧客名 評価版です。")
                        End If
                        If ComMjVariable.PubBlnDemo = False Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("Notes").ToString & "")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("評価版です。備考")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 10 Or intI = 20 Or intI = 30 Or intI >= 40) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("社外秘備考 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("NotesSecret").ToString & "")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 10 Or intI = 20 Or intI = 30 Or intI >= 40) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("担当者 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("StaffName").ToString & "")
                        End If
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 10 Or intI = 20 Or intI = 30 Or intI >= 40) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("担当者CD 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("StaffCd").ToString & "")
                        End If
                        ' This layout has no 販売区分, so 顧客区分 comes straight after 担当者CD.
                        If (ComMjVariable.PubBlnDemo = True) And (intI = 10 Or intI = 20 Or intI = 30 Or intI >= 40) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("顧客区分 評価版です。")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(MjComTranslator.P_GetTransCommon(16, objDR("KbnCustomer").ToString & "", 0)) ''-- 共通名称テーブル(CommonMstT)
                        End If

                        If (ComMjVariable.PubBlnDemo = True) And (intI = 10 Or intI = 20 Or intI = 30 Or intI >= 40) Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("請求区分 評価版です。")
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("請求先CD 評価版です。")
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("請求先請求区分 評価版です。")
                        Else
                            ' The billing block keeps the same rules as in the kind-4 layout and
                            ' always yields three columns.
                            If (Trim(objDR("BillKubun").ToString & "") = "1") Or (Trim(objDR("BillKubun").ToString & "") = "0") Or (Trim(objDR("BillKubun").ToString & "") = "") Then
                                strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(MjComTranslator.P_GetTransCommon("12", "1", 0)) ''-- 共通名称テーブル(CommonMstT)
                                strBuffer = strBuffer & vbTab
                                strBuffer = strBuffer & vbTab
                            ElseIf Trim(objDR("BillKubun").ToString & "") = "2" Then
                                strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(MjComTranslator.P_GetTransCommon("12", "2", 0)) ''-- 共通名称テーブル(CommonMstT)
                                strBuffer = strBuffer & vbTab
                                strBuffer = strBuffer & vbTab
                            ElseIf Trim(objDR("BillKubun").ToString & "") = "3" Then
                                strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(MjComTranslator.P_GetTransCommon("12", "3", 0)) ''-- 共通名称テーブル(CommonMstT)
                                strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDR("BillingCd").ToString & "")
                                strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(MjComTranslator.P_GetTransCommon("12", objDR("BillKubun2").ToString & "", 0)) ''-- 共通名称テーブル(CommonMstT)
                            Else
                                strBuffer = strBuffer & vbTab
                                strBuffer = strBuffer & vbTab
                                strBuffer = strBuffer & vbTab
                            End If
                        End If

                    End If

                    ' 売上区分 closes the row for both layouts and is never masked, even in the
                    ' evaluation edition. Only YobiNum3 "1" after trimming means 売上対象外; anything
                    ' else, including NULL, is 売上対象.
                    If Trim(objDR("YobiNum3").ToString & "") = "1" Then
                        ' 売上区分 is the last column, so the row ends without a trailing tab.
                        strBuffer = strBuffer & vbTab & "売上対象外"
                    Else
                        strBuffer = strBuffer & vbTab & "売上対象"
                    End If

                    ''-- CSV形式で一覧を保存
                    stwW.WriteLine(strBuffer)

                    ' Each order's details are fetched right after its HanD row is written, so in
                    ' HanM the details are grouped by order in the same order as the rows of HanD.
                    StrSQL = "SELECT * "
                    ' The table name from ObjStrTargetDataMember is spliced into the SQL text,
                    ' because a parameter can carry only a value, never a table name.
                    StrFROM = "FROM " & ObjStrTargetDataMember & " "
                    ' The order number is bound through a "?" placeholder. OleDb binds parameters
                    ' by position, so the name "@OrderNo" given below is only a label.
                    STrWHERE = "WHERE(" & ObjStrTargetDataMember & ".OrderNo = ?) "
                    ' Detail rows for one order come out sorted by BlcNo.
                    StrORDERBY = "ORDER BY " & ObjStrTargetDataMember & ".OrderNo, " & ObjStrTargetDataMember & ".BlcNo;"
                    ' Each part ends with a space or the closing semicolon, so joining them keeps
                    ' the keywords apart.
                    StrSQLAll = StrSQL + StrFROM + STrWHERE + StrORDERBY

                    ' The command runs on PubCnDat, the same connection that objDR is still
                    ' reading from.
                    objCmdMeisai = New OleDbCommand(StrSQLAll, ComMjOLE.PubCnDat)
                    ' The raw column value from objDR is passed, not its text, so AddWithValue
                    ' takes the parameter type from that value.
                    objCmdMeisai.Parameters.AddWithValue("@OrderNo", objDR("OrderNo"))
                    objDRMeisai = objCmdMeisai.ExecuteReader
                    ' レコードが取得できた場合

                    While objDRMeisai.Read
                        ' The detail header is written once for the whole export, just before the
                        ' first detail row of whichever order has one. If no order has details,
                        ' the file stays empty.
                        If intJ = 0 Then
                            ' Field
                            strFields = "受注No,明細枝番,販売品CD,分類1,分類2,社外向け呼称,社内向け呼称,備考,単価,単価原価,数量,金額,単位,課税区分,在庫管理".Split(","c)
                            ' The detail header has 15 names, one for each column the row code
                            ' below writes, in the same order.
                            strBuffer = ""

                            ' Same join as the HanD header: no tab before the first name, one
                            ' before each later name.
                            For intL = 0 To UBound(strFields)

                                If strBuffer = "" Then
                                    strBuffer = MjComStringProc.P_GetForCsvSetStringTabSeparate(strFields(intL) & "")
                                Else
                                    strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(strFields(intL) & "")
                                End If

                            Next

                            ''-- CSV形式で一覧を保存
                            stwWMeisai.WriteLine(strBuffer)
                        End If
                        ' intJ rises only after the header check, so the test sees 0 only before
                        ' the first detail row of the whole export.
                        intJ += 1

                        strBuffer = ""
                        ' The first detail column gets no leading tab; every later column brings
                        ' its own.
                        strBuffer = strBuffer & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDRMeisai("OrderNo").ToString & "")
                        ' BlcNo goes under 明細枝番; the query's ORDER BY makes it rise within each
                        ' order.
                        strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDRMeisai("BlcNo").ToString & "")
                        strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDRMeisai("MfShohinIdKey").ToString & "")
                        strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDRMeisai("Grp1").ToString & "")
                        strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDRMeisai("Grp2").ToString & "")
                        ' In the evaluation edition the three name and note columns are replaced
                        ' on every detail row. Codes, prices, quantities and amounts are still
                        ' exported.
                        If ComMjVariable.PubBlnDemo = False Then
                            ' HINMEI, HINMEI_HIDE and HINMEI_NOTE fill 社外向け呼称, 社内向け呼称 and 備考, in
                            ' that order.
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDRMeisai("HINMEI").ToString & "")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("評価版 品名")
                        End If
                        If ComMjVariable.PubBlnDemo = False Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDRMeisai("HINMEI_HIDE").ToString & "")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("評価版 社内向品名")
                        End If
                        If ComMjVariable.PubBlnDemo = False Then
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDRMeisai("HINMEI_NOTE").ToString & "")
                        Else
                            strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("評価版 備考")
                        End If

                        ' PRICE, GENKA, Suryo and TotalPRICE are written as their ToString text,
                        ' with no number formatting applied here.
                        strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDRMeisai("PRICE").ToString & "")
                        strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDRMeisai("GENKA").ToString & "")
                        strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDRMeisai("Suryo").ToString & "")
                        strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDRMeisai("TotalPRICE").ToString & "")
                        ' UNIT_NM goes under 単位 exactly as stored.
                        strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDRMeisai("UNIT_NM").ToString & "")
                        ''-- 課税区分変換
                        If IsNumeric(Trim(objDRMeisai("KazeiKbn").ToString & Space(1))) = True Then
                            ' A numeric KazeiKbn has any fraction dropped by Int and is looked up
                            ' through P_TransComboConst_KazeiKbn. That result is appended without
                            ' P_GetForCsvSetStringTabSeparate, unlike the columns before it.
                            strBuffer = strBuffer & vbTab & ComMjComboBox.P_TransComboConst_KazeiKbn(Int(objDRMeisai("KazeiKbn").ToString))
                        Else
                            ' A blank, NULL or non-numeric KazeiKbn exports as a full-width space
                            ' rather than an empty field.
                            strBuffer = strBuffer & vbTab & "　"
                        End If

                        ' A blank or NULL ZaikoKanriKbn exports as a full-width space. Only "0" is
                        ' しない; any other non-blank value is する.
                        If Trim(objDRMeisai("ZaikoKanriKbn").ToString & Space(1)) <> "" Then
                            ' No space is appended before Trim here because the outer test has
                            ' already ruled out a blank value.
                            If Trim(objDRMeisai("ZaikoKanriKbn").ToString) = "0" Then
                                strBuffer = strBuffer & vbTab & "しない"
                            Else
                                strBuffer = strBuffer & vbTab & "する"
                            End If
                        Else
                            ' A blank ZaikoKanriKbn gets the same full-width space as a blank
                            ' 課税区分.
                            strBuffer = strBuffer & vbTab & "　"
                        End If

                        ''-- CSV形式で一覧を保存
                        stwWMeisai.WriteLine(strBuffer)

                    End While

                    ''-- Close 
                    objDRMeisai.Close()
                    ' The detail reader is closed before the payment reader opens. At most two
                    ' readers are open on the connection at once: the main one and one per-order
                    ' reader.
                    objCmdMeisai.Dispose()

                    ' The payment query is built the same way as the detail query, with its table
                    ' name from ObjStrTargetDataNyukinTbl spliced in and the order number bound as
                    ' a parameter.
                    StrSQL = "SELECT * "
                    StrFROM = "FROM " & ObjStrTargetDataNyukinTbl & " "
                    STrWHERE = "WHERE(" & ObjStrTargetDataNyukinTbl & ".OrderNo = ?) "
                    ' Payment rows for one order come out by DateNyukin, then by BlcNo for entries
                    ' on the same date.
                    StrORDERBY = "ORDER BY " & ObjStrTargetDataNyukinTbl & ".OrderNo, " & ObjStrTargetDataNyukinTbl & ".DateNyukin, " & ObjStrTargetDataNyukinTbl & ".BlcNo;"
                    StrSQLAll = StrSQL + StrFROM + STrWHERE + StrORDERBY

                    objCmdNyukin = New OleDbCommand(StrSQLAll, ComMjOLE.PubCnDat)
                    ' The same OrderNo value from objDR is bound again, so details and payments
                    ' belong to the same order as the HanD row just written.
                    objCmdNyukin.Parameters.AddWithValue("@OrderNo", objDR("OrderNo"))
                    ' Like the detail reader, this one opens only after the previous per-order
                    ' reader has been closed.
                    objDRNyukin = objCmdNyukin.ExecuteReader

                    ' レコードが取得できた場合
                    While objDRNyukin.Read
                        ' The payment header follows the same once-only rule. Orders without
                        ' payments add nothing, and a selection with no payments leaves the file
                        ' empty.
                        If intK = 0 Then

                            ' Field
                            strFields = "受注No,入金日付,枝番,入金額,入金区分".Split(","c)
                            ' The payment header has five names, one for each column written
                            ' below.
                            strBuffer = ""

                            For intL = 0 To UBound(strFields)

                                If strBuffer = "" Then
                                    strBuffer = MjComStringProc.P_GetForCsvSetStringTabSeparate(strFields(intL) & "")
                                Else
                                    strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(strFields(intL) & "")
                                End If

                            Next

                            ''-- CSV形式で一覧を保存
                            stwWNyukin.WriteLine(strBuffer)
                        End If
                        ' intK rises after the header check, just as intJ does for details.
                        intK += 1

                        strBuffer = ""


                        ' Payment rows carry no evaluation-edition masking; every column is
                        ' exported as stored or translated.
                        strBuffer = strBuffer & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDRNyukin("OrderNo").ToString & "")
                        ' DateNyukin and BlcNo come out in the order the query sorts by, so within
                        ' one order the rows run by date, then by number.
                        strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDRNyukin("DateNyukin").ToString & "")
                        strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDRNyukin("BlcNo").ToString & "")
                        strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objDRNyukin("NyukinGaku").ToString & "")

                        strBuffer = strBuffer & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(ComMjComboBox.P_TransComboConst_NyukinKbn(0, objDRNyukin("NyukinKbn").ToString & ""))
                        ''-- CSV形式で一覧を保存
                        stwWNyukin.WriteLine(strBuffer)

                    End While

                    ''-- Close 
                    objDRNyukin.Close()
                    ' Disposing each order's command at the end of its pass keeps commands from
                    ' piling up over a long export.
                    objCmdNyukin.Dispose()

                End While

                ' The summary is built only when the main loop has finished without an exception.
                strBuffer = ""
                ' The counts cover data rows only, header lines excluded. For example, 3 orders
                ' with 5 detail lines between them and no payments report 3, 5 and 0, and the
                ' payment file has no header.
                strBuffer = strBuffer & strFile(0) & vbCrLf & "に" & CStr(intI) & " 件、販売データを出力しました。" & vbCrLf & vbCrLf
                strBuffer = strBuffer & strFile(1) & vbCrLf & "に" & CStr(intJ) & " 件、販売明細データを出力しました。" & vbCrLf & vbCrLf
                ' Each entry ends with a blank line so the three paths stand apart in the message
                ' box.
                strBuffer = strBuffer & strFile(2) & vbCrLf & "に" & CStr(intK) & " 件、販売入金データを出力しました。" & vbCrLf & vbCrLf

                ''-- メッセージ表示
                ComMjMsgBox.S_MsgBox(strBuffer, "I", 1)

                ' 返り値
                blnRtn = True

            Catch exc As Exception
                '-- Debug Print
                MjComStringProc.S_DebugPrintCommon(exc.Message.ToString & " P_PutTextData ERR")
            End Try


            ' These lines run whether or not the inner Try caught an error, so rows written up to
            ' that point are flushed and the files released.
            stwW.Close()
            ' Close flushes any buffered text into HanD before the file is released.
            stwW.Dispose()
            ' The main reader is closed and its command disposed here, after the loop, so no
            ' reader from this export is left open on PubCnDat.
            objDR.Close()     '-- Close
            objCmd.Dispose()

            ' The detail and payment writers are released after the main reader, still inside the
            ' outer Try.
            stwWMeisai.Close()
            stwWMeisai.Dispose()

            stwWNyukin.Close()
            ' The payment writer is released last, which finishes all file output for this call.
            stwWNyukin.Dispose()

        Catch exc As Exception
            ' エラー ========================================================================
            If stwW IsNot Nothing Then stwW.Close()
            ' The IsNot Nothing checks cover an exception thrown while opening the writers, when
            ' the later writers have not been created yet.
            If stwWMeisai IsNot Nothing Then stwWMeisai.Close()
            If stwWNyukin IsNot Nothing Then stwWNyukin.Close()
            ''-- メッセージ表示
            ComMjMsgBox.S_MsgBox(exc.Message.ToString & vbCrLf & "中止します。", "S", 1)
        End Try

' This is the only exit. blnRtn stays False unless the summary message was reached.
Exit_Function:  ' 終了処理 ======================================================================
        Return blnRtn

    End Function

End Class
