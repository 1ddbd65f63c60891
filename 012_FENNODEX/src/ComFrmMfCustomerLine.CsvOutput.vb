' Writes the customers in the current view to a tab-separated UTF-16 text file. The grid's SQL is
' run again on PubCnDat, and the file is built from the database rows rather than from the grid
' cells. The grid itself only decides whether an export may start and sets the progress bar's
' range. Columns come from a header list: fixed columns first, then optional groups switched on by
' PubStrCustomerEntryAreaKbn. For each row, the code dispatches on each header name to pick the
' source field or a derived value.
Partial Public Class ComFrmMfCustomerLine
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' SQL text of the current view. P_PutCsvData executes it again, so the export reflects the
    ''' database at export time. A blank value means nothing has been shown yet.
    ''' </summary>
    Private ObjStrSqlNowView As String
    ''' <summary>
    ''' Set by P_PutCsvData: its range runs from 0 to the grid row count, it advances once per
    ''' written row, and it is reset to 0 after a completed export.
    ''' </summary>
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar

#Region "機能:テキストデータ出力処理"
    '機能:テキストデータ出力処理
    '-------------------------------------------------------------------------------
    Private Function P_PutCsvData(ByVal InStrPutFileName As String, ByVal InIntMode As Integer) As Integer
        ' Returns the number of data rows written. It returns 0 when the guard fails, the user
        ' declines to overwrite, an error occurs before the count is reported, or the query yields
        ' no rows. InIntMode 0 asks before replacing an existing file; any other value overwrites
        ' without asking.
        Dim LwSysDate As String       'システム日付
        Dim lwCmd As System.Data.OleDb.OleDbCommand
        Dim lwDR As System.Data.OleDb.OleDbDataReader
        Dim LwSW As System.IO.StreamWriter
        ' Header names in output order; the per-row loop dispatches on these names, so their order
        ' defines the column order.
        Dim LwField() As String        '列挙子に先頭文字Lw
        Dim LwStr As String
        Dim Lw_OutLine As String
        Dim LwStrBuf() As String
        Dim LwCheck As Boolean
        Dim I As Integer
        Dim LwCnt As Integer
        Dim LwColumnName As String
        Dim LwKeiriCd As String

        Dim LwPrefs As String
        Dim LwCitys As String
        ' Receives tab-separated text from P_GetTransPostNoPrefCityNm, with the prefecture as the
        ' first part and the municipality as the second.
        Dim LwStrYubin As String
        Dim LwAddr As String
        Dim LwE_MailKbn As String
        Dim LwE_MailCellKbn As String
        Dim LwAtenaKbn1 As String
        Dim LwAtenaNenga As String
        Dim LwAtenaShochu As String
        Dim LwAtenaEvent As String

        'データグリッドの判断
        If Trim(ObjStrSqlNowView + Space(1)) = "" Or FpSpread1.ActiveSheet.RowCount <= 0 Then
            ' Reached when no query has been shown or the grid is empty; the function then returns
            ' 0 because its result has not yet been assigned.
            Call ComMjMsgBox.S_MsgBox("現在表示しているデータをテキストデータに出力します。" + vbCrLf + _
                   "抽出条件等を設定して画面上にデータを表示してから" + vbCrLf + _
                   "テキストファイル出力を実施して下さい。", "S", 1)
            Exit Function
        End If


        '列タイトル設定()
        LwStr = "顧客CD,取引区分,顧客区分,顧客名,顧客名カナ,顧客所属名,顧客担当者名,誕生日,公共団体CD,郵便番号,都道府県,郡市区町村,町域名,番地等,ビル名等,部屋番号等,電話番号,内線,FAX番号,携帯電話,勤務先,勤務先所在地,勤務先電話,PCメール,配信可否,携帯メール,携帯メール配信可否,備考,社外秘備考,担当者CD,担当者名"
        '経理連携区分を設定
        If PubStrCustomerEntryAreaKbn.Substring(0, 1) = "0" Then
            ' Each of the first four characters of PubStrCustomerEntryAreaKbn turns one optional
            ' column group on when it is "0". The string must be at least four characters long, or
            ' Substring throws before any file is opened. Example: "0101" adds the branch pair and
            ' the billing group, giving 31 + 2 + 4 = 37 columns.
            LwStr = LwStr + "," + "管理支店CD,管理支店名" 'BrachNO,分割不要
        End If

        If PubStrCustomerEntryAreaKbn.Substring(1, 1) = "0" Then
            LwStr = LwStr + ",経理連携CD"
        End If

        If PubStrCustomerEntryAreaKbn.Substring(2, 1) = "0" Then
            LwStr = LwStr + ",請求区分,請求先CD,請求先名,請求先請求区分"
        End If

        If PubStrCustomerEntryAreaKbn.Substring(3, 1) = "0" Then
            LwStr = LwStr + ",宛名区分,年賀状区分,暑中見舞区分,催事案内区分"
        End If
        ' Yields the 31 fixed names plus the enabled groups, so UBound ranges from 30 up to 41.
        LwField = LwStr.Split(",")
        ' Assigned here so that every exit from this point until the final count returns an
        ' explicit 0.
        P_PutCsvData = 0

        'テキストデータがあるか確認
        If InIntMode = 0 Then
            ' Dir returns the name when the file exists and an empty string otherwise; only mode 0
            ' performs this check.
            If Dir(InStrPutFileName, vbNormal) <> "" Then
                ' A "No" answer returns 0 with nothing written.
                If ComMjMsgBox.P_MsgYorN(InStrPutFileName + " は既に存在しています。" + vbCrLf + "上書きしてよろしいですか？", 0, 1) = False Then
                    Call ComMjMsgBox.S_MsgBox("処理を中止しました。", "I", 1)
                    Exit Function
                End If
            End If
        End If

        ProgressBar1.Minimum = 0
        ' The maximum comes from the grid's row count, while the loop counts rows from re-running
        ' the query, so the two numbers can differ.
        ProgressBar1.Maximum = FpSpread1.ActiveSheet.RowCount
        ProgressBar1.Value = 0
        LwCnt = 0
        Try

            ' Append False truncates an existing file, and "unicode" selects UTF-16 little-endian.
            ' The file is created here even if the query later returns no rows.
            LwSW = New System.IO.StreamWriter(InStrPutFileName, False, System.Text.Encoding.GetEncoding("unicode"))

            lwCmd = New System.Data.OleDb.OleDbCommand(ObjStrSqlNowView, PubCnDat)     'インスタンス生成
            lwDR = lwCmd.ExecuteReader

            'タイトル文字の設定
            Lw_OutLine = ""
            ' The header line is assembled now but written only after a first data row is read, so
            ' an empty result leaves the file without lines.
            For I = 0 To UBound(LwField)
                If Lw_OutLine = "" Then
                    Lw_OutLine = P_GetForCsvSetStringTabSeparate(LwField(I) + "")
                Else
                    Lw_OutLine = Lw_OutLine + vbTab + P_GetForCsvSetStringTabSeparate(LwField(I) + "")
                End If
            Next 'ループエンド
            I = 0
            Try

                ' An error inside this loop is reported as "P_PutCsvData 2" and stops the loop.
                ' The cleanup after the loop still runs, and rows already written stay in the file
                ' and are counted in LwCnt.
                Do While lwDR.Read

                    I = I + 1
                    If I = 1 Then
                        LwSW.WriteLine(Lw_OutLine)
                    End If
                    Lw_OutLine = ""

                    ' The postcode/city-code lookup runs once per row. Its prefecture and
                    ' municipality replace the stored PrefName and CityName whenever they are
                    ' non-blank.
                    LwStrYubin = P_GetTransPostNoPrefCityNm(lwDR("PostNo").ToString + "", lwDR("CityCd").ToString + "", 6)
                    LwPrefs = ""        '(都道府県)
                    LwCitys = ""        '(郡市区町村)

                    If Trim(LwStrYubin + Space(1)) <> "" Then
                        ' If the lookup returns only one part, LwCitys stays blank and the stored
                        ' CityName is used for the municipality column.
                        LwStrBuf = LwStrYubin.Split(vbTab)
                        If UBound(LwStrBuf) >= 0 Then     '(都道府県)
                            LwPrefs = LwStrBuf(0)
                        End If
                        If UBound(LwStrBuf) >= 1 Then     '(郡市区町村)(短)*2
                            LwCitys = LwStrBuf(1)
                        End If
                    End If

                    For I = 0 To UBound(LwField)
                        LwColumnName = LwField(I)
                        ' The first column is appended without a leading tab and every other
                        ' branch prepends one, so 顧客CD must stay first in LwField. A header name
                        ' with no branch here appends nothing, which shifts later fields under the
                        ' wrong headings.
                        If LwColumnName = "顧客CD" Then         '顧客ＣＤ
                            Lw_OutLine = Lw_OutLine + P_GetForCsvSetStringTabSeparate(lwDR("CustomerCd").ToString + "")
                        ElseIf LwColumnName = "取引区分" Then
                            Lw_OutLine = Lw_OutLine + vbTab + P_GetForCsvSetStringTabSeparate(lwDR("TorihikiKbnName").ToString + "")
                        ElseIf LwColumnName = "顧客区分" Then
                            Lw_OutLine = Lw_OutLine + vbTab + P_GetForCsvSetStringTabSeparate(lwDR("CustomerKbnName").ToString + "")
                        ElseIf LwColumnName = "顧客名" Then
                            ' With PubBlnDemo on, the customer name, group, contact, municipality
                            ' and town columns carry fixed placeholder text; all other columns
                            ' still export real values.
                            If PubBlnDemo = False Then
                                Lw_OutLine = Lw_OutLine + vbTab + P_GetForCsvSetStringTabSeparate(lwDR("CutomerName").ToString + "")
                            Else
                                Lw_OutLine = Lw_OutLine + vbTab + P_GetForCsvSetStringTabSeparate("評価版 顧客名")
                            End If

                        ElseIf LwColumnName = "顧客名カナ" Then
                            Lw_OutLine = Lw_OutLine + vbTab + P_GetForCsvSetStringTabSeparate(lwDR("CustomerKana").ToString + "")

                            '============================================================================
                        ElseIf LwColumnName = "顧客所属名" Then                 '顧客所属名
                            If PubBlnDemo = False Then
                                Lw_OutLine = Lw_OutLine + vbTab + P_GetForCsvSetStringTabSeparate(lwDR("CustomerGroupName").ToString + "")
                            Else
                                Lw_OutLine = Lw_OutLine + vbTab + P_GetForCsvSetStringTabSeparate("評価版 顧客所属名")
                            End If
                        ElseIf LwColumnName = "顧客担当者名" Then                 '顧客担当者名
                            If PubBlnDemo = False Then
                                Lw_OutLine = Lw_OutLine + vbTab + P_GetForCsvSetStringTabSeparate(lwDR("CustomerStaffName").ToString + "")
                            Else
                                Lw_OutLine = Lw_OutLine + vbTab + P_GetForCsvSetStringTabSeparate("評価版 顧客担当者名")
                            End If
                            '============================================================================
                        ElseIf LwColumnName = "誕生日" Then
                            ' The birthday is reformatted by P_DateFormatFrmYYYYMMDD before it
                            ' goes through the separator helper.
                            Lw_OutLine = Lw_OutLine + vbTab + P_GetForCsvSetStringTabSeparate(P_DateFormatFrmYYYYMMDD(lwDR("CustomerBD").ToString + ""))
                        ElseIf LwColumnName = "公共団体CD" Then
                            Lw_OutLine = Lw_OutLine + vbTab + P_GetForCsvSetStringTabSeparate(lwDR("CityCd").ToString + "")
                        ElseIf LwColumnName = "郵便番号" Then
                            Lw_OutLine = Lw_OutLine + vbTab + P_GetForCsvSetStringTabSeparate(P_GetPostNoFormat(lwDR("PostNo").ToString + ""))
                        ElseIf LwColumnName = "都道府県" Then
                            If LwPrefs = "" Then
                                Lw_OutLine = Lw_OutLine + vbTab + P_GetForCsvSetStringTabSeparate(lwDR("PrefName").ToString + "")
                            Else
                                Lw_OutLine = Lw_OutLine + vbTab + P_GetForCsvSetStringTabSeparate(LwPrefs)
                            End If
                        ElseIf LwColumnName = "郡市区町村" Then
                            If PubBlnDemo = False Then
                                If LwCitys = "" Then
                                    Lw_OutLine = Lw_OutLine + vbTab + P_GetForCsvSetStringTabSeparate(lwDR("CityName").ToString + "")
                                Else
                                    Lw_OutLine = Lw_OutLine + vbTab + P_GetForCsvSetStringTabSeparate(LwCitys)
                                End If
                            Else
                                Lw_OutLine = Lw_OutLine + vbTab + P_GetForCsvSetStringTabSeparate("評価版 郡市区町村")
                            End If
                        ElseIf LwColumnName = "町域名" Then
                            If PubBlnDemo = False Then
                                Lw_OutLine = Lw_OutLine + vbTab + P_GetForCsvSetStringTabSeparate(lwDR("ChoikiName").ToString + "")
                            Else
                                Lw_OutLine = Lw_OutLine + vbTab + P_GetForCsvSetStringTabSeparate("評価版 町域名")
                            End If
                        ElseIf LwColumnName = "番地等" Then
                            Lw_OutLine = Lw_OutLine + vbTab + P_GetForCsvSetStringTabSeparate(lwDR("Banchi").ToString + "")
                        ElseIf LwColumnName = "ビル名等" Then
                            Lw_OutLine = Lw_OutLine + vbTab + P_GetForCsvSetStringTabSeparate(lwDR("BuillName").ToString + "")
                        ElseIf LwColumnName = "部屋番号等" Then
                            Lw_OutLine = Lw_OutLine + vbTab + P_GetForCsvSetStringTabSeparate(lwDR("RoomNo").ToString + "")
                        ElseIf LwColumnName = "電話番号" Then
                            Lw_OutLine = Lw_OutLine + vbTab + P_GetForCsvSetStringTabSeparate(lwDR("TelNo").ToString + "")
                        ElseIf LwColumnName = "内線" Then
                            Lw_OutLine = Lw_OutLine + vbTab + P_GetForCsvSetStringTabSeparate(lwDR("Tel_InSideNo").ToString + "")
                        ElseIf LwColumnName = "FAX番号" Then
                            Lw_OutLine = Lw_OutLine + vbTab + P_GetForCsvSetStringTabSeparate(lwDR("Tel_FaxNo").ToString + "")
                        ElseIf LwColumnName = "携帯電話" Then
                            Lw_OutLine = Lw_OutLine + vbTab + P_GetForCsvSetStringTabSeparate(lwDR("Tel_CellNo").ToString + "")
                        ElseIf LwColumnName = "勤務先" Then
                            Lw_OutLine = Lw_OutLine + vbTab + P_GetForCsvSetStringTabSeparate(lwDR("WorkCompany").ToString + "")
                        ElseIf LwColumnName = "勤務先所在地" Then
                            Lw_OutLine = Lw_OutLine + vbTab + P_GetForCsvSetStringTabSeparate(lwDR("WorkPlace").ToString + "")
                        ElseIf LwColumnName = "勤務先電話" Then
                            Lw_OutLine = Lw_OutLine + vbTab + P_GetForCsvSetStringTabSeparate(lwDR("WorkTel").ToString + "")
                        ElseIf LwColumnName = "PCメール" Then
                            ' The address is rebuilt from its two stored halves joined by "@". A
                            ' single space is written only when both halves are blank, so a blank
                            ' second half still yields text ending in "@".
                            If Trim(lwDR("E_Mail1") & Space(1)) = "" And Trim(lwDR("E_Mail2") & Space(1)) = "" Then
                                Lw_OutLine = Lw_OutLine + vbTab + Space(1)
                            Else
                                Lw_OutLine = Lw_OutLine + vbTab + P_GetForCsvSetStringTabSeparate(lwDR("E_Mail1").ToString + "@" + lwDR("E_Mail2").ToString + "")
                            End If

                        ElseIf LwColumnName = "配信可否" Then
                            ' Only a trimmed value of exactly "1" maps to 配信可; empty or any other
                            ' code gives 配信不可. These literals bypass the separator helper.
                            LwE_MailKbn = Trim(lwDR("E_MailKbn").ToString + Space(1))
                            If LwE_MailKbn = "1" Then
                                Lw_OutLine = Lw_OutLine + vbTab + "配信可"
                            Else
                                Lw_OutLine = Lw_OutLine + vbTab + "配信不可"
                            End If
                        ElseIf LwColumnName = "携帯メール" Then
                            If Trim(lwDR("E_MailCell1") & Space(1)) = "" And Trim(lwDR("E_MailCell2") & Space(1)) = "" Then
                                Lw_OutLine = Lw_OutLine + vbTab + Space(1)
                            Else
                                Lw_OutLine = Lw_OutLine + vbTab + P_GetForCsvSetStringTabSeparate(lwDR("E_MailCell1").ToString + "@" + lwDR("E_MailCell2").ToString + "")
                            End If

                        ElseIf LwColumnName = "携帯メール配信可否" Then
                            LwE_MailCellKbn = Trim(lwDR("E_MailCellKbn").ToString + Space(1))
                            If LwE_MailCellKbn = "1" Then
                                Lw_OutLine = Lw_OutLine + vbTab + "配信可"
                            Else
                                Lw_OutLine = Lw_OutLine + vbTab + "配信不可"
                            End If
                        ElseIf LwColumnName = "備考" Then
                            Lw_OutLine = Lw_OutLine + vbTab + P_GetForCsvSetStringTabSeparate(lwDR("Notes").ToString + "")
                        ElseIf LwColumnName = "社外秘備考" Then
                            Lw_OutLine = Lw_OutLine + vbTab + P_GetForCsvSetStringTabSeparate(lwDR("NotesSecret").ToString + "")
                        ElseIf LwColumnName = "担当者CD" Then
                            Lw_OutLine = Lw_OutLine + vbTab + P_GetForCsvSetStringTabSeparate(lwDR("StaffCd").ToString + "")
                        ElseIf LwColumnName = "担当者名" Then
                            Lw_OutLine = Lw_OutLine + vbTab + P_GetForCsvSetStringTabSeparate(lwDR("Name1").ToString + "")
                        ElseIf LwColumnName = "管理支店CD" Then         'BrachNo
                            Lw_OutLine = Lw_OutLine + vbTab + P_GetForCsvSetStringTabSeparate(lwDR("BlanchNo").ToString + "")
                        ElseIf LwColumnName = "管理支店名" Then         'BlanchNameS
                            Lw_OutLine = Lw_OutLine + vbTab + P_GetForCsvSetStringTabSeparate(lwDR("BlanchNameS").ToString + "")
                        ElseIf LwColumnName = "経理連携CD" Then         'KeiriCd
                            Lw_OutLine = Lw_OutLine + vbTab + P_GetForCsvSetStringTabSeparate(lwDR("KeiriCd").ToString + "")
                        ElseIf LwColumnName = "請求区分" Then         '請求区分
                            ' The billing kind is turned into text by P_GetBillKubnFrmConst and is
                            ' written without P_GetForCsvSetStringTabSeparate; 請求先請求区分 follows the
                            ' same path.
                            Lw_OutLine = Lw_OutLine + vbTab + P_GetBillKubnFrmConst(Trim(lwDR("BillKubun").ToString + ""))
                        ElseIf LwColumnName = "請求先CD" Then         'BillingCd
                            Lw_OutLine = Lw_OutLine + vbTab + P_GetForCsvSetStringTabSeparate(lwDR("BillingCd").ToString + "")
                        ElseIf LwColumnName = "請求先名" Then         '請求先名
                            Lw_OutLine = Lw_OutLine + vbTab + P_GetForCsvSetStringTabSeparate(lwDR("CutomerNameBill").ToString + "")
                        ElseIf LwColumnName = "請求先請求区分" Then         '請求先請求区分
                            Lw_OutLine = Lw_OutLine + vbTab + P_GetBillKubnFrmConst(Trim(lwDR("BillKubun2").ToString + ""))
                        ElseIf LwColumnName = "宛名区分" Then
                            ' Same rule as the mail flags: "1" after trimming gives 出す, and
                            ' anything else gives 出さない. The same rule applies to the three
                            ' greeting flags below.
                            LwAtenaKbn1 = Trim(lwDR("AtenaKbn1").ToString + Space(1))
                            If LwAtenaKbn1 = "1" Then
                                Lw_OutLine = Lw_OutLine + vbTab + "出す"
                            Else
                                Lw_OutLine = Lw_OutLine + vbTab + "出さない"
                            End If
                        ElseIf LwColumnName = "年賀状区分" Then
                            LwAtenaNenga = Trim(lwDR("AtenaNenga").ToString + Space(1))
                            If LwAtenaNenga = "1" Then
                                Lw_OutLine = Lw_OutLine + vbTab + "出す"
                            Else
                                Lw_OutLine = Lw_OutLine + vbTab + "出さない"
                            End If
                        ElseIf LwColumnName = "暑中見舞区分" Then
                            LwAtenaShochu = Trim(lwDR("AtenaShochu").ToString + Space(1))
                            If LwAtenaShochu = "1" Then
                                Lw_OutLine = Lw_OutLine + vbTab + "出す"
                            Else
                                Lw_OutLine = Lw_OutLine + vbTab + "出さない"
                            End If
                        ElseIf LwColumnName = "催事案内区分" Then
                            LwAtenaEvent = Trim(lwDR("AtenaEvent").ToString + Space(1))
                            If LwAtenaEvent = "1" Then
                                Lw_OutLine = Lw_OutLine + vbTab + "出す"
                            Else
                                Lw_OutLine = Lw_OutLine + vbTab + "出さない"
                            End If
                        End If
                    Next 'ループエンド
                    ' Each data row holds one tab-separated field for each header name that has a
                    ' matching branch.
                    LwSW.WriteLine(Lw_OutLine)

                    'プログレス
                    LwCnt = LwCnt + 1
                    ' Capped at Maximum because the query can return more rows than the grid
                    ' showed, and a Value above Maximum would throw.
                    If LwCnt <= ProgressBar1.Maximum Then ProgressBar1.Value = LwCnt

                Loop

            Catch ex As Exception
                Call ComMjMsgBox.S_MsgBox(ex.Message.ToString + vbCrLf + "P_PutCsvData 2 " + My.Application.Info.AssemblyName + " " + Me.Name, "S", 1)
            End Try
            ' Reached after a normal end of the loop or after the inner catch, so the writer,
            ' reader and command are released in both cases.
            LwSW.Close()
            lwDR.Close()            'データリーダーを閉じる
            lwCmd.Dispose()         'コマンド後始末
            ProgressBar1.Value = 0


        Catch ex As Exception
            ' Covers failures while creating the file, running the query or closing. Only objects
            ' already assigned are closed, and the function returns the 0 assigned earlier.
            Call ComMjMsgBox.S_MsgBox(ex.Message.ToString + vbCrLf + "P_PutCsvData 1 " + My.Application.Info.AssemblyName + " " + Me.Name, "S", 1)
            If LwSW IsNot Nothing Then LwSW.Close()
            If lwDR IsNot Nothing Then lwDR.Close()
            If lwCmd IsNot Nothing Then lwCmd.Dispose()
            Exit Function
        End Try

        ' A query with no rows leaves the created file without lines, shows no completion message
        ' and returns 0.
        If LwCnt > 0 Then
            '処理終了
            Call ComMjMsgBox.S_MsgBox(InStrPutFileName + vbCrLf + "に " & LwCnt & " 件データを出力しました。", "I", 1)
            P_PutCsvData = LwCnt     'データ有り
        End If

    End Function
#End Region
End Class
