Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.IO
Imports System.Text

Partial Public Class ComFrmDtOrderLine
    Inherits System.Windows.Forms.Form

#Region "Take_Teks to File"

    ''' <summary>
    ''' Writes the selected orders, their detail lines and their payments to three tab-separated
    ''' files in the given folder. Returns True only when every order has been written and the
    ''' summary has been shown. Returns False if the folder cannot be created, if the user declines
    ''' the overwrite, or if any exception occurs.
    ''' </summary>
    Private Function P_PutTextData(ByVal InStrDir As String) As Boolean

        ' intIdx is the loop index for all three header lists. Each For resets it, so no value
        ' carries over from one header to the next.
        Dim intIdx As Integer
        ' IntCount counts order rows written to HanD. At 0 it triggers the one-time HanD header.
        ' Its 1-based value after the increment selects which fields a trial copy replaces, so it
        ' must change only at the single increment inside the main loop.
        Dim IntCount As Integer
        ' IntCountD counts detail rows written to HanM. It is never reset between orders, so its
        ' zero test writes the HanM header only once, and the summary shows the total over all
        ' orders.
        Dim IntCountD As Integer
        ' IntCountP works like IntCountD for payment rows in HanP. It starts at 0 before the loop
        ' and only grows.
        Dim IntCountP As Integer

        ' BlnExprt is the only value returned. Every early exit through the end label and every
        ' caught exception leaves it False. It becomes True only at the last step of the inner
        ' Try.
        Dim BlnExprt As Boolean
        Dim StrDir As String
        ' Index 0 is the order file, 1 the detail file and 2 the payment file. The same indexes
        ' are used by the overwrite prompt, by the writers fD, fM and fP in that order, and by the
        ' summary message.
        Dim StrFileName(2) As String
        ' StrMsg is reused for three messages in turn: the folder-creation error, the combined
        ' overwrite question and the final summary. Each use starts by assigning or clearing it,
        ' so nothing from an earlier message leaks into a later one.
        Dim StrMsg As String
        ' StrLine holds one output line at a time, either a header or a data row. It is cleared
        ' before each row is built and written once the row is complete.
        Dim StrLine As String
        ' StrArr holds whichever header list is being written. The HanD, HanM and HanP header
        ' blocks each overwrite it with their own Split result.
        Dim StrArr() As String
        ' These four SQL fragments are rebuilt for every order, first for the detail query and
        ' then for the payment query. Each ends with a space, or in the ORDER BY case a semicolon,
        ' so plain concatenation gives correctly spaced SQL.
        Dim StrSelect As String
        Dim StrFrom As String
        Dim StrOrderBy As String
        Dim StrWhere As String

        ' StrSQL is the joined text of the current inner query. It is passed straight to the
        ' OleDbCommand constructor for that order.
        Dim StrSQL As String

        '出力先フォルダ名を取得する
        BlnExprt = False    '初期値
        StrDir = ""

        ' The first conversion, with second argument 0, gives the folder path used for the
        ' existence test and for MkDir. The path is converted again with 1 before any file name is
        ' joined onto it.
        StrDir = P_GetPathNameChange(InStrDir, 0)   '出力先のパス

        ' Dir returns "" when the folder does not exist. A failure to create it is reported to the
        ' user and ends the function with False before any file is touched.
        If Dir(StrDir, FileAttribute.Directory) = "" Then   'フォルダの存在チェック
            ' Folder creation is wrapped in its own Try so a permission or path failure gets a
            ' specific explanatory message. Such a failure does not fall into the general
            ' exception handlers further down.
            Try
                MkDir(StrDir)       'フォルダ作成
            Catch ex As Exception
                StrMsg = "出力先のフォルダ作成に失敗しました。" & vbNewLine
                StrMsg = StrMsg & "出力先にフォルダ作成の権限が無い可能性があります。" & vbNewLine
                StrMsg = StrMsg & "コンピュータに詳しい担当者（システム管理者等）に相談して下さい。" & vbNewLine
                StrMsg = StrMsg & "P_FileBackUpWeekly 1" & vbNewLine
                StrMsg = StrMsg & ex.Message.ToString

                ' The message is shown before the jump. BlnExprt is still False at this point, so
                ' the caller receives False.
                Call S_MsgBox(StrMsg, "S", 1)  'ファイル保存エラー
                ' No writer, command or reader exists yet, so jumping straight to the end label
                ' leaves nothing open.
                GoTo P_PutTextData_END
            End Try
        End If

        ' The file names below are joined directly onto StrDir. The path returned here must
        ' therefore already end with a separator.
        StrDir = P_GetPathNameChange(StrDir, 1) '出力先のパス
        ' HanD holds orders, HanM detail lines and HanP payments, as the summary message at the
        ' end confirms. Runs on the same day produce the same names, which is why the existence
        ' check follows.
        StrFileName(0) = StrDir & "HanD" & P_GetDayOfNow(120) & ".csv" '生成後の元ファイルのフルパス
        ' The same date-stamp call is made once for each file. All three names share the prefix
        ' folder and the .csv extension and differ only in the HanD, HanM and HanP prefix.
        StrFileName(1) = StrDir & "HanM" & P_GetDayOfNow(120) & ".csv" '生成後の元ファイルのフルパス
        StrFileName(2) = StrDir & "HanP" & P_GetDayOfNow(120) & ".csv" '生成後の元ファイルのフルパス

        ' StrMsg is cleared here because it may still hold nothing or an unused value. The
        ' overwrite text is built by appending and must start from an empty string.
        StrMsg = ""
        ' Each existing file adds its own paragraph to one message. A single answer then covers
        ' all three files.
        If Dir(StrFileName(0), FileAttribute.Normal) <> "" Then
            ' Dir with FileAttribute.Normal returns a non-empty name only when a plain file
            ' already exists at that exact path. Each hit appends one paragraph for that file.
            StrMsg = StrMsg & StrFileName(0) & vbNewLine & "は既に存在しています。" & vbNewLine & "既存ファイルは新しいデータで上書き削除されますが、" & vbNewLine & "よろしいですか？" & vbNewLine & vbNewLine     'パスにファイルが存在するかチェック
        End If
        If Dir(StrFileName(1), FileAttribute.Normal) <> "" Then
            StrMsg = StrMsg & StrFileName(1) & vbNewLine & "は既に存在しています。" & vbNewLine & "既存ファイルは新しいデータで上書き削除されますが、" & vbNewLine & "よろしいですか？" & vbNewLine & vbNewLine     'パスにファイルが存在するかチェック
        End If
        If Dir(StrFileName(2), FileAttribute.Normal) <> "" Then
            ' The last paragraph has no trailing blank lines because it ends the confirmation
            ' text.
            StrMsg = StrMsg & StrFileName(2) & vbNewLine & "は既に存在しています。" & vbNewLine & "既存ファイルは新しいデータで上書き削除されますが、" & vbNewLine & "よろしいですか？"    'パスにファイルが存在するかチェック
        End If

        ' If the user declines, the function returns False before any file is opened, so existing
        ' files stay untouched.
        If StrMsg <> "" Then
            ' A single Yes covers every listed file. A No shows a cancellation notice and leaves
            ' through the end label with BlnExprt still False.
            If P_MsgYorN(StrMsg, 1, 1) = False Then
                Call S_MsgBox("中止しました。2", "I", 1)
                GoTo P_PutTextData_END
            End If
        End If

        ' The writers are declared as Nothing outside the Try so the outer Catch can test which
        ' ones were actually created before closing them.
        Dim fD As StreamWriter = Nothing
        Dim fM As StreamWriter = Nothing
        Dim fP As StreamWriter = Nothing

        ' The main command and reader are likewise set to Nothing first, so the outer Catch closes
        ' them only if they were created.
        Dim pCmdDat As OleDbCommand = Nothing
        Dim pRdrDat As OleDbDataReader = Nothing

        ' A new detail command and reader are created for every order and released at the end of
        ' that order's detail pass.
        Dim pCmdDatD As OleDbCommand = Nothing
        Dim pRdrDatD As OleDbDataReader = Nothing

        ' The payment command and reader follow the same per-order create-and-release pattern as
        ' the detail pair.
        Dim pCmdDatP As OleDbCommand = Nothing
        Dim pRdrDatP As OleDbDataReader = Nothing

        ' Each StreamWriter is opened with append set to False, so an existing file is truncated,
        ' and "unicode" selects UTF-16 little-endian text. If a later open or the main query
        ' fails, the files already opened have been emptied, and the outer Catch closes them.
        Try
            '出力データ書込み
            fD = New System.IO.StreamWriter(StrFileName(0), False, Encoding.GetEncoding("unicode"))
            fM = New System.IO.StreamWriter(StrFileName(1), False, Encoding.GetEncoding("unicode"))
            fP = New System.IO.StreamWriter(StrFileName(2), False, Encoding.GetEncoding("unicode"))

            ' ObjNowSqlString supplies the selection and its sort order. Both files HanM and HanP
            ' follow this order, because they are filled order by order inside this loop.
            pCmdDat = New OleDbCommand(ObjNowSqlString, PubCnDat)
            ' The main reader stays open for the whole export. The detail and payment commands for
            ' each order run on the same PubCnDat connection while it is still positioned on that
            ' order.
            pRdrDat = pCmdDat.ExecuteReader

            ' Exceptions thrown while rows are read or written land in the inner Catch, not the
            ' outer one. The writers are then still closed normally, so rows written before the
            ' failure remain in the files.
            Try
                IntCount = 0    'カウンタを初期化
                IntCountD = 0   'カウンタを初期化
                IntCountP = 0   'カウンタを初期化
                ' Each pass handles one order in a fixed sequence. It writes the order row to
                ' HanD, then all of that order's detail lines to HanM, then all of its payments to
                ' HanP.
                Do While pRdrDat.Read   '明細データを１レコード読み込む

                    ' Headers are written only when the first order is read. If the query returns
                    ' no rows, the three files are left as empty files with no header line.
                    If IntCount = 0 Then
                        'データ件数０では項目名を出力
                        Select Case PubIntProductOfKind
                            ' The header set chosen here must match the data branch chosen further
                            ' down. That branch tests PubIntProductOfKind = 4 and treats every
                            ' other value, including 2, the same way.
                            Case 2
                                ' The Case 2 and Case Else header lists are identical, and both
                                ' are paired with the same data branch below. They must be kept in
                                ' step with each other.
                                StrArr = Split("受注No,見積日付,見積書出力日付,希望納期,受注日付,請求日付,売上日付,納品書出力日付,請求書出力日付,入金方法,入金予定日付,入金完了日付,入金額累計,合計金額,金額,課税対象額,非課税対象額,課税対象原価計,非課税対象原価計,消費税率,税区分,端数処理,消費税,値引計,原価計,顧客番号,顧客名,備考,明細１行目出力文字,社外秘備考,担当者,担当者CD,顧客区分,請求区分,請求先CD,請求先請求区分,売上区分", ",")
                            ' Compared with the other list, the kind-4 header adds 様式種類, the four
                            ' 計 totals, the four matching 原価計 totals and 販売区分. It omits 明細１行目出力文字.
                            Case 4
                                StrArr = Split("受注No,見積日付,見積書出力日付,希望納期,受注日付,請求日付,売上日付,納品書出力日付,請求書出力日付,入金方法,入金予定日付,入金完了日付,様式種類,入金額累計,合計金額,金額,課税対象額,非課税対象額,課税対象原価計,非課税対象原価計,消費税率,税区分,端数処理,消費税,技術料計,部品代計,その他計,税金保険計,値引計,原価計,技術料原価計,部品代原価計,その他原価計,税金保険原価計,顧客番号,顧客名,備考,社外秘備考,担当者,担当者CD,販売区分,顧客区分,請求区分,請求先CD,請求先請求区分,売上区分", ",")

                            Case Else
                                StrArr = Split("受注No,見積日付,見積書出力日付,希望納期,受注日付,請求日付,売上日付,納品書出力日付,請求書出力日付,入金方法,入金予定日付,入金完了日付,入金額累計,合計金額,金額,課税対象額,非課税対象額,課税対象原価計,非課税対象原価計,消費税率,税区分,端数処理,消費税,値引計,原価計,顧客番号,顧客名,備考,明細１行目出力文字,社外秘備考,担当者,担当者CD,顧客区分,請求区分,請求先CD,請求先請求区分,売上区分", ",")
                        End Select

                        ' The header line is built like a data row. The first name has no leading
                        ' tab and each later name is preceded by one tab.
                        StrLine = ""
                        ' Split on commas gives a zero-based array, so UBound is the last index
                        ' and the loop visits every name once.
                        For intIdx = 0 To UBound(StrArr)
                            If StrLine = "" Then
                                ' Header names pass through the same helper as the data, so both
                                ' are formatted the same way. The empty-string test only decides
                                ' whether a tab goes before the field.
                                StrLine = P_GetForCsvSetStringTabSeparate(StrArr(intIdx) & "")
                            Else
                                StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(StrArr(intIdx) & "")
                            End If
                        Next intIdx
                        ' Only the HanD header is written here. The HanM and HanP headers are
                        ' written lazily inside their own loops, when the first detail or payment
                        ' row appears.
                        fD.WriteLine(StrLine)

                    End If

                    ' The counter goes up before the row is built, so the first data row has
                    ' IntCount = 1 and the trial-copy tests below compare against 1-based row
                    ' numbers. Row 10 replaces the order number; row 11 replaces the estimate
                    ' date.
                    IntCount += 1

                    ' In a trial copy, each field is replaced only on the rows listed in its own
                    ' test. Most tests end with an open range such as IntCount >= 40. From row 49
                    ' onward, every order column except the final sales-target column holds
                    ' placeholder text. For example, on row 15 a kind-4 export replaces 請求日付,
                    ' 入金予定日付, 消費税率 and 部品代計, while the name and notes columns are replaced on
                    ' every row.
                    StrLine = ""
                    ' Kind 4 must emit its 46 columns in exactly the order of the Case 4 header.
                    ' Every other kind uses the Else branch, which emits the 37 columns of the
                    ' Case 2 / Case Else header. Adding or moving a field here without changing
                    ' the matching header shifts every column after it.
                    If PubIntProductOfKind = 4 Then
                        '値を代入（整備車両）
                        If PubBlnDemo = True And (IntCount = 10 Or IntCount = 20 Or IntCount = 30 Or IntCount >= 40) Then
                            ' The placeholder fills the same column position as the real value.
                            ' The tab layout and column count of a trial-copy row are therefore
                            ' identical to a normal row.
                            StrLine = StrLine & P_GetForCsvSetStringTabSeparate("受注No 評価版です。")
                        Else
                            ' Appending "" keeps the argument a String. A database null read
                            ' through Item is DBNull, whose ToString is an empty string, so null
                            ' fields come out as empty columns.
                            StrLine = StrLine & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("OrderNo").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 11 Or IntCount = 21 Or IntCount = 31 Or IntCount >= 41) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("見積日付 評価版です。")
                        Else
                            ' Dates are written with the column value's ToString. If the column
                            ' holds a date type, the text follows the current culture's date and
                            ' time format rather than a fixed pattern.
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("DateEstimate").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 12 Or IntCount = 22 Or IntCount = 32 Or IntCount >= 42) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("見積書出力日付 評価版です。")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("DatePrintEstimate").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 13 Or IntCount = 23 Or IntCount = 33 Or IntCount >= 43) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("希望納期 評価版です。")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("DateNoki").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 14 Or IntCount = 24 Or IntCount = 34 Or IntCount >= 44) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("受注日付 評価版です。")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("DateOrder").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 15 Or IntCount = 25 Or IntCount = 35 Or IntCount >= 45) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("請求日付 評価版です。")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("DateSeikyu").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 16 Or IntCount = 26 Or IntCount = 36 Or IntCount >= 46) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("売上日付 評価版です。")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("DateSaled").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 17 Or IntCount = ObjSpdColMax Or IntCount = 37 Or IntCount >= 47) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("納品書出力日付 評価版です。")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("DatePrintNohinsho").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 18 Or IntCount = 28 Or IntCount = 38 Or IntCount >= 48) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("請求書出力日付 評価版です。")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("DatePrintSeikyusho").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 19 Or IntCount = 29 Or IntCount = 39 Or IntCount >= 49) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("入金方法 評価版です。")
                        Else
                            ' The stored payment-method code is converted to display text rather
                            ' than written raw. The payment file at the end uses the same
                            ' conversion for each payment.
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(P_TransComboConst_NyukinKbn(0, pRdrDat.Item("NyukinKbn").ToString & ""))
                        End If
                        If PubBlnDemo = True And (IntCount = 5 Or IntCount = 15 Or IntCount = 25 Or IntCount >= 35) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("入金予定日付 評価版です。")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("DateNyukinYotei").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 6 Or IntCount = 16 Or IntCount = 26 Or IntCount >= 36) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("入金完了日付 評価版です。")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("DateNyukinKanryo").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 7 Or IntCount = 17 Or IntCount = ObjSpdColMax Or IntCount >= 37) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("様式種類 評価版です。")
                        Else
                            ' Only "0" maps to 車両整備. Every other value, including empty or null,
                            ' maps to 販売一般. These fixed words are written without the
                            ' tab-separation helper.
                            If pRdrDat.Item("ReportType").ToString = "0" Then
                                ' The fixed labels 車両整備 and 販売一般 are appended directly. They are
                                ' not escaped by the tab-separation helper.
                                StrLine = StrLine & vbTab & "車両整備"
                            Else
                                StrLine = StrLine & vbTab & "販売一般"
                            End If
                        End If
                        If PubBlnDemo = True And (IntCount = 8 Or IntCount = 18 Or IntCount = 28 Or IntCount >= 38) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("入金額累計 評価版です。")
                        Else
                            ' Amounts are written with the plain ToString of the stored value. A
                            ' numeric column therefore produces no thousands separators or
                            ' currency sign.
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("TotalNyukinGaku").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 9 Or IntCount = 19 Or IntCount = 29 Or IntCount >= 39) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("合計金額 評価版です。")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("TotalGokeiGaku").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 10 Or IntCount = 20 Or IntCount = 30 Or IntCount >= 40) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("金額 評価版です。")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("TotalZeinukiGaku").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 11 Or IntCount = 21 Or IntCount = 31 Or IntCount >= 41) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("課税対象額 評価版です。")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("TotalKazeiTaishoGaku").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 12 Or IntCount = 22 Or IntCount = 32 Or IntCount >= 42) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("非課税対象額 評価版です。")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("TotalHikazeiTaishoGaku").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 13 Or IntCount = 23 Or IntCount = 33 Or IntCount >= 43) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("課税対象原価計 評価版です。")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("TotalKazeiTaishoGakuGenka").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 14 Or IntCount = 24 Or IntCount = 34 Or IntCount >= 44) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("非課税対象原価計 評価版です。")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("TotalHikazeiTaishoGakuGenka").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 15 Or IntCount = 25 Or IntCount = 35 Or IntCount >= 45) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("消費税率 評価版です。")
                        Else
                            ' The tax rate is written exactly as stored, with no conversion or
                            ' percentage formatting.
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("TaxRitsu").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 16 Or IntCount = 26 Or IntCount = 36 Or IntCount >= 46) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("税区分 評価版です。")
                        Else
                            ' Only "0" is written as 外税. Any other value, including empty, is
                            ' written as 内税.
                            If pRdrDat.Item("TaxKbn").ToString = "0" Then
                                StrLine = StrLine & vbTab & "外税"
                            Else
                                StrLine = StrLine & vbTab & "内税"
                            End If
                        End If
                        If PubBlnDemo = True And (IntCount = 17 Or IntCount = ObjSpdColMax Or IntCount = 37 Or IntCount >= 47) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("端数処理 評価版です。")
                        Else
                            ' "0" gives 切捨て and "1" gives 四捨五入. Every other value, including empty
                            ' or null, is written as 切り上げ.
                            If pRdrDat.Item("TaxHasuShori").ToString = "0" Then
                                StrLine = StrLine & vbTab & "切捨て"
                            ElseIf pRdrDat.Item("TaxHasuShori").ToString = "1" Then
                                StrLine = StrLine & vbTab & "四捨五入"
                            Else
                                StrLine = StrLine & vbTab & "切り上げ"
                            End If
                        End If
                        If PubBlnDemo = True And (IntCount = 18 Or IntCount = 28 Or IntCount = 38 Or IntCount >= 48) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("消費税 評価版です。")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("TotalTaxGaku").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 19 Or IntCount = 29 Or IntCount = 39 Or IntCount >= 49) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("技術料計 評価版です。")
                        Else
                            ' The technical-fee, parts, other and tax-and-insurance totals, with
                            ' their four cost totals further down, exist only in this kind-4
                            ' layout. They sit between 消費税 and 値引計 in the matching header.
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("TotalGijutsu").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 5 Or IntCount = 15 Or IntCount = 25 Or IntCount >= 35) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("部品代計 評価版です。")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("TotalBuhin").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 6 Or IntCount = 16 Or IntCount = 26 Or IntCount >= 36) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("その他計 評価版です。")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("TotalSonota").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 7 Or IntCount = 17 Or IntCount = ObjSpdColMax Or IntCount >= 37) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("税金保険計 評価版です。")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("TotalZeiHoken").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 8 Or IntCount = 18 Or IntCount = 28 Or IntCount >= 38) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("値引計 評価版です。")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("TotalNebiki").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 9 Or IntCount = 19 Or IntCount = 29 Or IntCount >= 39) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("原価計 評価版です。")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("TotalGenka").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 10 Or IntCount = 20 Or IntCount = 30 Or IntCount >= 40) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("技術料原価計 評価版です。")
                        Else
                            ' The four kind-4 cost totals share the same trial-copy rows, 10, 20,
                            ' 30 and from 40 up, so a trial copy replaces all four together on
                            ' those rows.
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("TotalGijutsuGenka").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 10 Or IntCount = 20 Or IntCount = 30 Or IntCount >= 40) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("部品代原価計 評価版です。")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("TotalBuhinGenka").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 10 Or IntCount = 20 Or IntCount = 30 Or IntCount >= 40) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("その他原価計 評価版です。")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("TotalSonotaGenka").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 10 Or IntCount = 20 Or IntCount = 30 Or IntCount >= 40) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("税金保険原価計 評価版です。")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("TotalZeiHokenGenka").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 10 Or IntCount = 20 Or IntCount = 30 Or IntCount >= 40) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("顧客番号 評価版です。")
                        Else
                            ' Item looks a column up by name and throws when the name is not in
                            ' the result set. Any such exception is caught by the inner Catch, and
                            ' the export ends with False.
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("CustomerCd").ToString & "")
                        End If
                        ' In a trial copy, the customer name and notes are replaced on every row,
                        ' not just on the numbered rows.
                        If PubBlnDemo = False Then
                            ' The customer name is read from the column named CutomerName. The
                            ' same name is used in both layouts.
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("CutomerName").ToString & "")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("顧客名 評価版です。")
                        End If
                        If PubBlnDemo = False Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("Notes").ToString & "")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("評価版です。備考")
                        End If
                        If PubBlnDemo = True And (IntCount = 10 Or IntCount = 20 Or IntCount = 30 Or IntCount >= 40) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("社外秘備考 評価版です。")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("NotesSecret").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 10 Or IntCount = 20 Or IntCount = 30 Or IntCount >= 40) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("担当者 評価版です。")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("StaffName").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 10 Or IntCount = 20 Or IntCount = 30 Or IntCount >= 40) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("担当者CD 評価版です。")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("StaffCd").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 10 Or IntCount = 20 Or IntCount = 30 Or IntCount >= 40) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("販売区分 評価版です。")
                        Else
                            ' Sales kind appears only in the kind-4 layout, between staff code and
                            ' customer kind.
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(P_TransComboConst_HanbaiKbn(pRdrDat.Item("HanbaiKbn").ToString & ""))
                        End If
                        If PubBlnDemo = True And (IntCount = 10 Or IntCount = 20 Or IntCount = 30 Or IntCount >= 40) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("顧客区分 評価版です。")
                        Else
                            ' The customer kind is converted through the common lookup rather than
                            ' written as the stored code.
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(P_GetTransCommon(16, pRdrDat.Item("KbnCustomer").ToString & "", 0))
                        End If

                        ' Every branch of this block emits exactly three fields: bill kind,
                        ' billing code and the billing party's bill kind. This keeps the column
                        ' count fixed. In a trial copy all three are replaced together.
                        If PubBlnDemo = True And (IntCount = 10 Or IntCount = 20 Or IntCount = 30 Or IntCount >= 40) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("請求区分 評価版です。")
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("請求先CD 評価版です。")
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("請求先請求区分 評価版です。")
                        Else
                            ' A blank, "0" or "1" bill kind is written as kind 1. Only kind 3
                            ' carries a billing code and a second bill kind. Any other value
                            ' produces three empty fields.
                            If Trim(pRdrDat.Item("BillKubun").ToString & "") = "1" Or Trim(pRdrDat.Item("BillKubun").ToString & "") = "0" Or Trim(pRdrDat.Item("BillKubun").ToString & "") = "" Then
                                StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(P_GetTransCommon("12", "1", 0))
                                ' An empty field is appended as a bare tab, so the column still
                                ' exists and later columns keep their positions.
                                StrLine = StrLine & vbTab & ""
                                StrLine = StrLine & vbTab & ""
                            ElseIf Trim(pRdrDat.Item("BillKubun").ToString & "") = "2" Then
                                StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(P_GetTransCommon("12", "2", 0))
                                StrLine = StrLine & vbTab & ""
                                StrLine = StrLine & vbTab & ""
                            ElseIf Trim(pRdrDat.Item("BillKubun").ToString & "") = "3" Then
                                StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(P_GetTransCommon("12", "3", 0))
                                StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("BillingCd").ToString & "")
                                ' The second bill kind is converted through the same lookup, with
                                ' the same first argument, as the first bill kind. Both columns
                                ' therefore use the same wording.
                                StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(P_GetTransCommon("12", pRdrDat.Item("BillKubun2").ToString & "", 0))
                            Else
                                StrLine = StrLine & vbTab & ""
                                StrLine = StrLine & vbTab & ""
                                StrLine = StrLine & vbTab & ""
                            End If
                        End If

                    Else
                        'データ出力（車両整備）
                        If PubBlnDemo = True And (IntCount = 10 Or IntCount = 20 Or IntCount = 30 Or IntCount >= 40) Then
                            ' This branch serves every kind other than 4 and must emit its fields
                            ' in the order of the Case 2 / Case Else header. The first field again
                            ' has no leading tab.
                            StrLine = StrLine & P_GetForCsvSetStringTabSeparate("受注No 評価版です。")
                        Else
                            StrLine = StrLine & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("OrderNo").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 11 Or IntCount = 21 Or IntCount = 31 Or IntCount >= 41) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("見積日付 評価版です。")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("DateEstimate").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 12 Or IntCount = 22 Or IntCount = 32 Or IntCount >= 42) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("見積書出力日付 評価版です。")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("DatePrintEstimate").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 13 Or IntCount = 23 Or IntCount = 33 Or IntCount >= 43) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("希望納期 評価版です。")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("DateNoki").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 14 Or IntCount = 24 Or IntCount = 34 Or IntCount >= 44) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("受注日付 評価版です。")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("DateOrder").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 15 Or IntCount = 25 Or IntCount = 35 Or IntCount >= 45) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("請求日付 評価版です。")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("DateSeikyu").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 16 Or IntCount = 26 Or IntCount = 36 Or IntCount >= 46) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("売上日付 評価版です。")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("DateSaled").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 17 Or IntCount = ObjSpdColMax Or IntCount = 37 Or IntCount >= 47) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("納品書出力日付 評価版です。")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("DatePrintNohinsho").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 18 Or IntCount = 28 Or IntCount = 38 Or IntCount >= 48) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("請求書出力日付 評価版です。")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("DatePrintSeikyusho").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 19 Or IntCount = 29 Or IntCount = 39 Or IntCount >= 49) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("入金方法 評価版です。")
                        Else
                            ' The payment method is converted exactly as in the kind-4 branch, so
                            ' both layouts show the same text for a given code.
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(P_TransComboConst_NyukinKbn(0, pRdrDat.Item("NyukinKbn").ToString & ""))
                        End If
                        If PubBlnDemo = True And (IntCount = 5 Or IntCount = 15 Or IntCount = 25 Or IntCount >= 35) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("入金予定日付 評価版です。")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("DateNyukinYotei").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 6 Or IntCount = 16 Or IntCount = 26 Or IntCount >= 36) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("入金完了日付 評価版です。")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("DateNyukinKanryo").ToString & "")
                        End If
                        ' Each field keeps its own trial-copy row numbers in both layouts,
                        ' whatever position it takes. 入金額累計 uses rows 8, 18, 28 and from 38 up
                        ' here as in kind 4, even though the kind-4-only 様式種類 column is absent.
                        If PubBlnDemo = True And (IntCount = 8 Or IntCount = 18 Or IntCount = 28 Or IntCount >= 38) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("入金額累計 評価版です。")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("TotalNyukinGaku").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 9 Or IntCount = 19 Or IntCount = 29 Or IntCount >= 39) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("合計金額 評価版です。")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("TotalGokeiGaku").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 10 Or IntCount = 20 Or IntCount = 30 Or IntCount >= 40) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("金額 評価版です。")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("TotalZeinukiGaku").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 11 Or IntCount = 21 Or IntCount = 31 Or IntCount >= 41) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("課税対象額 評価版です。")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("TotalKazeiTaishoGaku").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 12 Or IntCount = 22 Or IntCount = 32 Or IntCount >= 42) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("非課税対象額 評価版です。")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("TotalHikazeiTaishoGaku").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 13 Or IntCount = 23 Or IntCount = 33 Or IntCount >= 43) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("課税対象原価計 評価版です。")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("TotalKazeiTaishoGakuGenka").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 14 Or IntCount = 24 Or IntCount = 34 Or IntCount >= 44) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("非課税対象原価計 評価版です。")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("TotalHikazeiTaishoGakuGenka").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 15 Or IntCount = 25 Or IntCount = 35 Or IntCount >= 45) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("消費税率 評価版です。")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("TaxRitsu").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 16 Or IntCount = 26 Or IntCount = 36 Or IntCount >= 46) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("税区分 評価版です。")
                        Else
                            ' Tax kind and rounding use the same fixed-word mappings as the kind-4
                            ' branch, so both layouts agree on these labels.
                            If pRdrDat.Item("TaxKbn").ToString = "0" Then
                                StrLine = StrLine & vbTab & "外税"
                            Else
                                StrLine = StrLine & vbTab & "内税"
                            End If
                        End If
                        If PubBlnDemo = True And (IntCount = 17 Or IntCount = ObjSpdColMax Or IntCount = 37 Or IntCount >= 47) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("端数処理 評価版です。")
                        Else
                            If pRdrDat.Item("TaxHasuShori").ToString = "0" Then
                                StrLine = StrLine & vbTab & "切捨て"
                            ElseIf pRdrDat.Item("TaxHasuShori").ToString = "1" Then
                                StrLine = StrLine & vbTab & "四捨五入"
                            Else
                                StrLine = StrLine & vbTab & "切り上げ"
                            End If
                        End If
                        If PubBlnDemo = True And (IntCount = 18 Or IntCount = 28 Or IntCount = 38 Or IntCount >= 48) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("消費税 評価版です。")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("TotalTaxGaku").ToString & "")
                        End If
                        ' In this layout 値引計 follows 消費税 directly, because the kind-4 fee totals
                        ' are not emitted.
                        If PubBlnDemo = True And (IntCount = 8 Or IntCount = 18 Or IntCount = 28 Or IntCount >= 38) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("値引計 評価版です。")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("TotalNebiki").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 9 Or IntCount = 19 Or IntCount = 29 Or IntCount >= 39) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("原価計 評価版です。")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("TotalGenka").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 10 Or IntCount = 20 Or IntCount = 30 Or IntCount >= 40) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("顧客番号 評価版です。")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("CustomerCd").ToString & "")
                        End If
                        If PubBlnDemo = False Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("CutomerName").ToString & "")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("顧客名 評価版です。")
                        End If
                        If PubBlnDemo = False Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("Notes").ToString & "")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("評価版です。備考")
                        End If
                        ' This column appears only in the non-kind-4 layout, under the header
                        ' 明細１行目出力文字. In a trial copy it is replaced on every row.
                        If PubBlnDemo = False Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("YobiText1").ToString & "")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("評価版です。明細１行目出力文字")
                        End If
                        If PubBlnDemo = True And (IntCount = 10 Or IntCount = 20 Or IntCount = 30 Or IntCount >= 40) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("社外秘備考 評価版です。")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("NotesSecret").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 10 Or IntCount = 20 Or IntCount = 30 Or IntCount >= 40) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("担当者 評価版です。")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("StaffName").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 10 Or IntCount = 20 Or IntCount = 30 Or IntCount >= 40) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("担当者CD 評価版です。")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("StaffCd").ToString & "")
                        End If
                        If PubBlnDemo = True And (IntCount = 10 Or IntCount = 20 Or IntCount = 30 Or IntCount >= 40) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("顧客区分 評価版です。")
                        Else
                            ' The customer kind goes through the same common lookup, with the same
                            ' arguments, as in the kind-4 branch.
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(P_GetTransCommon(16, pRdrDat.Item("KbnCustomer").ToString & "", 0))
                        End If

                        If PubBlnDemo = True And (IntCount = 10 Or IntCount = 20 Or IntCount = 30 Or IntCount >= 40) Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("請求区分 評価版です。")
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("請求先CD 評価版です。")
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("請求先請求区分 評価版です。")
                        Else
                            ' Trim is applied before each comparison, so a stored value of " 3 "
                            ' is handled as bill kind 3. The "" case covers both empty text and a
                            ' null value, since DBNull.ToString gives "".
                            If Trim(pRdrDat.Item("BillKubun").ToString & "") = "1" Or Trim(pRdrDat.Item("BillKubun").ToString & "") = "0" Or Trim(pRdrDat.Item("BillKubun").ToString & "") = "" Then
                                StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(P_GetTransCommon("12", "1", 0))
                                StrLine = StrLine & vbTab & ""
                                StrLine = StrLine & vbTab & ""
                            ElseIf Trim(pRdrDat.Item("BillKubun").ToString & "") = "2" Then
                                StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(P_GetTransCommon("12", "2", 0))
                                StrLine = StrLine & vbTab & ""
                                StrLine = StrLine & vbTab & ""
                            ElseIf Trim(pRdrDat.Item("BillKubun").ToString & "") = "3" Then
                                StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(P_GetTransCommon("12", "3", 0))
                                StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDat.Item("BillingCd").ToString & "")
                                StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(P_GetTransCommon("12", pRdrDat.Item("BillKubun2").ToString & "", 0))
                            Else
                                StrLine = StrLine & vbTab & ""
                                StrLine = StrLine & vbTab & ""
                                StrLine = StrLine & vbTab & ""
                            End If
                        End If
                    End If

                    '売上対象区分
                    If Trim(pRdrDat.Item("YobiNum3").ToString & "") = "1" Then
                        ' The sales-target column is appended after either layout's last field. It
                        ' is never replaced in a trial copy. A trimmed "1" gives 売上対象外, and any
                        ' other value, including empty or null, gives 売上対象. It matches the last
                        ' header name, 売上区分, in all three header lists.
                        StrLine = StrLine & vbTab & "売上対象外"
                    Else
                        StrLine = StrLine & vbTab & "売上対象"
                    End If

                    ' The order row is written before its detail and payment queries run. Detail
                    ' and payment files therefore list rows in the same order as the main query.
                    fD.WriteLine(StrLine)

                    '明細データ出力
                    'SQL文生成
                    StrSelect = "SELECT * "
                    ' The detail table name comes from ObjStrTargetDataMember and is joined into
                    ' the SQL text as it stands. It must be a name the provider accepts without
                    ' quoting.
                    StrFrom = "FROM " & ObjStrTargetDataMember & " "
                    ' Detail lines are sorted by BlcNo within the order.
                    StrOrderBy = "ORDER BY " & ObjStrTargetDataMember & ".OrderNo, " & ObjStrTargetDataMember & ".BlcNo;"
                    ' The table name is joined into the text, but the order number goes in as a
                    ' positional ? parameter. With OLE DB the parameter name is ignored and only
                    ' the order of added parameters matters.
                    StrWhere = "WHERE(" & ObjStrTargetDataMember & ".OrderNo = ?) "
                    ' With a table named T, the joined text is "SELECT * FROM T WHERE(T.OrderNo =
                    ' ?) ORDER BY T.OrderNo, T.BlcNo;". The single ? is filled by the one
                    ' parameter added next.
                    StrSQL = StrSelect & StrFrom & StrWhere & StrOrderBy

                    ' A fresh command is built for each order because the parameter value changes
                    ' with every order read from the main reader.
                    pCmdDatD = New OleDbCommand(StrSQL, PubCnDat)
                    ' The order number is passed as the value read from the main query, not as
                    ' text. The match is therefore made on the column's own type.
                    pCmdDatD.Parameters.AddWithValue("@OrderNo", pRdrDat.Item("OrderNo"))
                    ' If an order has no detail lines, the reader returns no rows. Nothing is
                    ' written to HanM for that order, and IntCountD is unchanged.
                    pRdrDatD = pCmdDatD.ExecuteReader

                    ' Each pass writes one HanM row. The row has 15 fields, matching the 15 names
                    ' of the detail header.
                    Do While pRdrDatD.Read  '明細データを１レコード読み込む

                        ' IntCountD counts detail rows across all orders, not per order. The
                        ' header is written once at the top of HanM, above the first detail of the
                        ' first order that has any.
                        If IntCountD = 0 Then
                            'データ件数０では項目名を出力
                            StrArr = Split("受注No,明細枝番,販売品CD,分類1,分類2,社外向け呼称,社内向け呼称,備考,単価,単価原価,数量,金額,単位,課税区分,在庫管理", ",")

                            StrLine = ""
                            For intIdx = 0 To UBound(StrArr)
                                If StrLine = "" Then
                                    StrLine = P_GetForCsvSetStringTabSeparate(StrArr(intIdx) & "")
                                Else
                                    StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(StrArr(intIdx) & "")
                                End If
                            Next intIdx
                            ' The detail header goes out immediately before the first detail row
                            ' of the whole export. If no order has any detail, HanM stays without
                            ' a header.
                            fM.WriteLine(StrLine)

                        End If

                        ' IntCountD is raised before the row is built. Its value is used only for
                        ' the header test and the summary, not for any trial-copy rule.
                        IntCountD += 1

                        StrLine = ""
                        ' Each detail row starts with its order number. This lets HanM rows be
                        ' joined back to HanD rows.
                        StrLine = StrLine & P_GetForCsvSetStringTabSeparate(pRdrDatD.Item("OrderNo").ToString & "")
                        ' After the order number come the branch number, item code and two group
                        ' codes, in the same order as 明細枝番, 販売品CD, 分類1 and 分類2 in the header.
                        StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDatD.Item("BlcNo").ToString & "")
                        StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDatD.Item("MfShohinIdKey").ToString & "")
                        StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDatD.Item("Grp1").ToString & "")
                        StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDatD.Item("Grp2").ToString & "")
                        ' In a trial copy, the three item-name fields of every detail line are
                        ' replaced. Codes, prices, quantities and amounts are always written with
                        ' real values.
                        If PubBlnDemo = False Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDatD.Item("HINMEI").ToString & "")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("評価版 品名")
                        End If

                        If PubBlnDemo = False Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDatD.Item("HINMEI_HIDE").ToString & "")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("評価版 社内向品名")
                        End If
                        If PubBlnDemo = False Then
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDatD.Item("HINMEI_NOTE").ToString & "")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate("評価版 備考")
                        End If

                        ' Unit price, unit cost, quantity, line amount and unit name follow in
                        ' header order. A trial copy never replaces them.
                        StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDatD.Item("PRICE").ToString & "")
                        StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDatD.Item("GENKA").ToString & "")
                        StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDatD.Item("Suryo").ToString & "")
                        StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDatD.Item("TotalPRICE").ToString & "")
                        StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDatD.Item("UNIT_NM").ToString & "")
                        ' A space is appended before trimming so a null or empty value becomes ""
                        ' and fails IsNumeric. Int truncates a fractional code, so "1.5" becomes
                        ' 1. The converted text is written without the tab-separation helper.
                        If IsNumeric(Trim(pRdrDatD.Item("KazeiKbn").ToString & Space(1))) = True Then
                            StrLine = StrLine & vbTab & P_TransComboConst_KazeiKbn(Int(pRdrDatD.Item("KazeiKbn").ToString))
                        Else
                            ' A full-width space keeps the column present when the tax kind is
                            ' missing or not numeric.
                            StrLine = StrLine & vbTab & "　"
                        End If
                        ' A blank or null stock-control value gives a full-width space. "0" gives
                        ' しない, and any other non-blank value gives する.
                        If Trim(pRdrDatD.Item("ZaikoKanriKbn").ToString & Space(1)) <> "" Then
                            ' The value is trimmed again before the "0" test, so " 0" also gives
                            ' しない. The earlier test has already excluded blank and null values.
                            If Trim(pRdrDatD.Item("ZaikoKanriKbn").ToString) = "0" Then
                                StrLine = StrLine & vbTab & "しない"
                            Else
                                StrLine = StrLine & vbTab & "する"
                            End If
                        Else
                            StrLine = StrLine & vbTab & "　"
                        End If

                        ' One line is written per detail record. The writer buffers these lines
                        ' until it is closed.
                        fM.WriteLine(StrLine)

                    Loop  'データレコードループ終端

                    ' The detail reader is closed before the payment query runs, and the payment
                    ' reader is closed before the next order is read. At most the main reader and
                    ' one inner reader are open on PubCnDat at a time.
                    pRdrDatD.Close()
                    ' The detail command is disposed together with its reader, so each order
                    ' creates and releases its own pair.
                    pCmdDatD.Dispose()

                    '入金データ出力
                    'SQL文生成
                    StrSelect = "SELECT * "
                    ' The payment table name comes from ObjStrTargetDataNyukinTbl and is joined
                    ' into the text like the detail table name. The WHERE clause again carries one
                    ' positional ? for the order number.
                    StrFrom = "FROM " & ObjStrTargetDataNyukinTbl & " "
                    StrWhere = "WHERE(" & ObjStrTargetDataNyukinTbl & ".OrderNo = ?) "
                    ' Payments are listed per order by payment date and then by BlcNo. This means
                    ' BlcNo order alone is not the file order.
                    StrOrderBy = "ORDER BY " & ObjStrTargetDataNyukinTbl & ".OrderNo, " & ObjStrTargetDataNyukinTbl & ".DateNyukin, " & ObjStrTargetDataNyukinTbl & ".BlcNo;"
                    StrSQL = StrSelect & StrFrom & StrWhere & StrOrderBy

                    ' The payment query runs on the same connection while the main reader is still
                    ' open on the current order.
                    pCmdDatP = New OleDbCommand(StrSQL, PubCnDat)
                    ' The parameter is the same OrderNo value from the main reader that was used
                    ' for the detail query, so details and payments are matched to the same order.
                    pCmdDatP.Parameters.AddWithValue("@OrderNo", pRdrDat.Item("OrderNo"))
                    ' An order with no payments yields an empty reader. Nothing is then written to
                    ' HanP for that order.
                    pRdrDatP = pCmdDatP.ExecuteReader

                    Do While pRdrDatP.Read  'データを１レコード読み込む

                        ' IntCountP also spans all orders, so the payment header appears once,
                        ' above the first payment found.
                        If IntCountP = 0 Then
                            'データ件数０では項目名を出力
                            StrArr = Split("受注No,入金日付,枝番,入金額,入金区分", ",")

                            StrLine = ""
                            For intIdx = 0 To UBound(StrArr)
                                If StrLine = "" Then
                                    StrLine = P_GetForCsvSetStringTabSeparate(StrArr(intIdx) & "")
                                Else
                                    StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(StrArr(intIdx) & "")
                                End If
                            Next intIdx
                            ' The payment header is written only when the first payment of the
                            ' whole export is found. If no order has payments, HanP has no header.
                            fP.WriteLine(StrLine)
                        End If

                        ' IntCountP is raised before the row is built and feeds only the header
                        ' test and the summary count.
                        IntCountP += 1

                        StrLine = ""
                        ' Each payment row starts with its order number so it can be joined back
                        ' to the order in HanD.
                        StrLine = StrLine & P_GetForCsvSetStringTabSeparate(pRdrDatP.Item("OrderNo").ToString & "")
                        StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDatP.Item("DateNyukin").ToString & "")
                        StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDatP.Item("BlcNo").ToString & "")
                        StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(pRdrDatP.Item("NyukinGaku").ToString & "")
                        ' The payment kind uses the same converter and mode as the order's payment
                        ' method, so both columns show the same wording.
                        StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(P_TransComboConst_NyukinKbn(0, pRdrDatP.Item("NyukinKbn").ToString & ""))
                        ' Each payment row has five fields, in the order of the five payment
                        ' header names.
                        fP.WriteLine(StrLine)

                    Loop  'データレコードループ終端

                    ' The payment reader and command are released before the main reader advances,
                    ' so only one inner reader is ever open alongside it.
                    pRdrDatP.Close()
                    pCmdDatP.Dispose()

                Loop  'データレコードループ終端

                ' The counts are data rows only and exclude the header lines. IntCount is the
                ' number of orders; IntCountD and IntCountP are totals over all orders.
                StrMsg = ""
                ' The summary lists each file with its own data-row count. For example, 3 orders
                ' with 5 detail lines and no payments report 3, 5 and 0 件, and in that case HanP
                ' holds no header.
                StrMsg = StrMsg & StrFileName(0) & vbNewLine & "に" & IntCount & " 件、販売データを出力しました。" & vbNewLine & vbNewLine
                StrMsg = StrMsg & StrFileName(1) & vbNewLine & "に" & IntCountD & " 件、販売明細データを出力しました。" & vbNewLine & vbNewLine
                StrMsg = StrMsg & StrFileName(2) & vbNewLine & "に" & IntCountP & " 件、販売入金データを出力しました。" & vbNewLine & vbNewLine

                ' The summary is shown inside the inner Try. An exception from the message call
                ' itself is caught below and still leaves the result False.
                Call S_MsgBox(StrMsg, "I", 1)  '処理終了通知

                ' Success is set only after the loop and the summary message complete. An
                ' exception inside the loop skips this, so the function returns False.
                BlnExprt = True '最後まで実行された場合成功とする

            Catch ex As Exception
                ' A failure inside the loop is only logged through the debug print, with no
                ' message box. The user sees neither the summary nor an error dialog, and the
                ' function returns False.
                Call S_DebugPrintCommon(ex.Message.ToString & " P_PutTextData ERR")
                ' Only the inner detail and payment objects are closed here. The writers and the
                ' main reader are closed by the statements that follow the inner Try, which run in
                ' both the success and failure cases.
                If pRdrDatD IsNot Nothing Then pRdrDatD.Close()
                If pCmdDatD IsNot Nothing Then pCmdDatD.Dispose()
                If pRdrDatP IsNot Nothing Then pRdrDatP.Close()
                If pCmdDatP IsNot Nothing Then pCmdDatP.Dispose()

            End Try

            ' Closing the writers flushes any buffered rows. Without the close, the last lines
            ' written may not reach the files.
            fD.Close()
            fD.Dispose() 'オブジェクト破棄（メモリーリーク対策）

            ' The main reader and its command are released between the HanD writer and the other
            ' two writers. This ordering does not affect file content, because all rows have been
            ' written by now.
            pRdrDat.Close()
            pCmdDat.Dispose()

            ' The detail and payment writers are closed last. This flushes their buffered rows in
            ' the same way as for HanD.
            fM.Close()
            fM.Dispose() 'オブジェクト破棄（メモリーリーク対策）

            fP.Close()
            fP.Dispose() 'オブジェクト破棄（メモリーリーク対策）

        Catch ex As Exception
            ' The outer Catch handles failures in opening the writers or running the main query.
            ' It closes only the objects that were created and then shows the exception text, and
            ' BlnExprt stays False.
            If fD IsNot Nothing Then fD.Close()
            If fM IsNot Nothing Then fM.Close()
            If fP IsNot Nothing Then fP.Close()
            If pRdrDat IsNot Nothing Then pRdrDat.Close()
            If pCmdDat IsNot Nothing Then pCmdDat.Dispose()
            ' Unlike the inner Catch, this handler tells the user that processing stopped and
            ' shows the exception message.
            Call S_MsgBox(ex.Message.ToString & vbNewLine & "中止します。", "S", 1)

        End Try

' This label is reached by the early GoTo exits and by normal fall-through after the Try, so there
' is a single return point.
P_PutTextData_END:

        ' False whenever the export stopped early, was declined, or failed. True only after all
        ' three files were written and the summary was shown.
        Return BlnExprt
    End Function

#End Region

End Class
