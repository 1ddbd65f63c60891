' Exports the customer records matching the form's current filter to a tab-separated UTF-16 text
' file with a fixed 84-column layout. The method first checks that the grid shows data and, in
' create mode, asks before overwriting. It then runs a SELECT on TblMfCustomer built from the
' stored WHERE and ORDER fragments, writing a C001–C084 header line and then one line per record.
' Two columns merge email pairs, and prefecture and city come from a postal-code lookup when it
' returns them. The grid row count sizes the progress bar, and demo mode caps the output.
Imports System.Data.OleDb
Partial Public Class ComFrmMfCustomerLine
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WHERE fragment placed between the table name and the ORDER fragment in the export query, so
    ''' it must carry its own keyword or be blank.
    ''' </summary>
    Private ObjStrSqlNowWhr As String
    ''' <summary>
    ''' ORDER fragment appended last to the export query after a single space.
    ''' </summary>
    Private ObjStrSqlNowOdr As String

    '----------------------------------------------------------------------
    '　機能：データをテキスト形式でエクスポートする
    '　引数：I/ InStrPutFileName　　：　ファイル名
    '　引数：I/ InIntMode　　：　0：新規作成,1：追記
    '　戻値：0:NG 1:Ok
    '----------------------------------------------------------------------
    Private Function P_PutCsvDataSystemImport(ByVal InStrPutFileName As String, ByVal InIntMode As Integer) As Integer

        ' Header labels for the output file; there must be exactly as many as the source names in
        ' strFieldNmTtl (84) so header and data columns line up.
        Dim strFieldName As String = _
            "C001,C002,C003,C004,C005,C006,C007,C008,C009,C010,C011,C012,C013,C014,C015,C016,C017,C018,C019,C020," & _
            "C021,C022,C023,C024,C025,C026,C027,C028,C029,C030,C031,C032,C033,C034,C035,C036,C037,C038,C039,C040," & _
            "C041,C042,C043,C044,C045,C046,C047,C048,C049,C050,C051,C052,C053,C054,C055,C056,C057,C058,C059,C060," & _
            "C061,C062,C063,C064,C065,C066,C067,C068,C069,C070,C071,C072,C073,C074,C075,C076,C077,C078,C079,C080," & _
            "C081,C082,C083,C084"

        Dim aryFieldName() As String
        aryFieldName = strFieldName.Split(",")

        ' Source column names in output order; the two combined names are not real columns and
        ' select the merged-email branches below, while every other name is read directly from the
        ' reader.
        Dim strFieldNmTtl As String = _
            "CustomerCd,KbnTraide,KbnCustomer,CutomerName,CustomerKana,CustomerGroupName,CustomerStaffName,CustomerBD,CityCd,PostNo," & _
            "PrefName,CityName,ChoikiName,Banchi,BuillName,RoomNo,TelNo,Tel_InSideNo,Tel_CellNo,Tel_FaxNo," & _
            "WorkCompany,WorkPlace,WorkTel,E_Mail1E_Mail2,E_MailCell1E_MailCell2,E_MailKbn,E_MailCellKbn,AtenaKbn1,AtenaNenga,AtenaShochu," & _
            "AtenaEvent,Notes,NotesSecret,StaffCd,StaffName,Date1,Date2,Date3,Date4,Date5," & _
            "EtcFlg01,EtcFlg02,EtcFlg03,EtcFlg04,EtcFlg05,EtcFlg06,EtcFlg07,EtcFlg08,EtcFlg09,EtcFlg10," & _
            "DateSta01,DateEnd01,DateSta02,DateEnd02,DateSta03,DateEnd03,DateSta04,DateEnd04,DateSta05,DateEnd05," & _
            "DateSta06,DateEnd06,DateSta07,DateEnd07,DateSta08,DateEnd08,DateSta09,DateEnd09,DateSta10,DateEnd10," & _
            "BillKubun,KeiriCd,BillingCd,BillShimeDay,TextYobi1,PictureName1,PictureName2,PictureName3,PictureName4,PictureName5," & _
            "PrintDateKbnEst,PrintDateKbnBill,PrintDateKbnDel,BlanchNo"

        Dim aryFieldNmTtl() As String
        aryFieldNmTtl = strFieldNmTtl.Split(",")


        Dim IntCnt As Integer

        'データ取得（０件なら終了する）
        '2018.01.18 Add Start
        If Trim(Me.ObjStrSqlNowView + Space(1)) = "" Or Me.FpSpread1.ActiveSheet.RowCount <= 0 Then
            ' Appending a space before Trim lets a Nothing query string test as blank; the export
            ' is refused unless a query exists and the grid has rows, returning the default 0.
            Call S_MsgBox("現在表示しているデータをテキストデータに出力します。" & vbCrLf & "抽出条件等を設定して画面上にデータを表示してから" & vbCrLf & "テキストファイル出力を実施して下さい。", "S", 1)
            Exit Function
        End If
        '2018.01.18 Add End

        '戻り値
        P_PutCsvDataSystemImport = 0
        ' Mode 0 means create, so only then is an existing file checked; mode 1 appends without
        ' asking.
        If InIntMode = 0 Then

            'ﾌｧｲﾙが存在する？（存在する場合には処理を中止する）
            If Dir$(InStrPutFileName) <> "" Then
                ' A True result from the prompt stops the export here and the function returns 0.
                If P_MsgYorN(InStrPutFileName & " は既に存在しています。" & vbCrLf & "上書きしてよろしいですか？", 0, 1) Then
                    Call S_MsgBox("処理を中止しました。", "I", 1)
                    Exit Function
                End If
            End If
        End If

        ProgressBar1.Minimum = 0
        ' The grid row count is only an estimate of the reader's row count, hence the cap when the
        ' bar is advanced.
        ProgressBar1.Maximum = Me.FpSpread1.ActiveSheet.RowCount
        ProgressBar1.Value = 0


        Dim objStrmWriter As System.IO.StreamWriter
        Dim intCntData As Integer
        intCntData = 0
        Try
            ' The second argument is True only for mode 1, so mode 0 truncates the file; "unicode"
            ' selects UTF-16 little-endian.
            objStrmWriter = New System.IO.StreamWriter(InStrPutFileName, (InIntMode = 1), System.Text.Encoding.GetEncoding("unicode"))


            Dim objCmd As OleDbCommand
            Dim objReader As OleDbDataReader
            Dim StrLine As String


            ' The stored fragments are concatenated directly, so the same filter and order that
            ' fill the grid also decide which rows are exported.
            objCmd = New OleDbCommand("SELECT * FROM " & _
 "TblMfCustomer " & _
 ObjStrSqlNowWhr & _
 " " & ObjStrSqlNowOdr, PubCnDat)
            objReader = objCmd.ExecuteReader()


            ' The header is built before reading but written only with the first record, so a
            ' query returning no rows leaves the file without a header and the function returns 0.
            StrLine = ""
            Dim intSeq As Integer
            For intSeq = 0 To UBound(aryFieldName)
                If StrLine = "" Then
                    StrLine = MjComStringProc.P_GetForCsvSetStringTabSeparate(aryFieldName(intSeq) & "")
                Else
                    StrLine = StrLine & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(aryFieldName(intSeq) & "")
                End If
            Next

            IntCnt = 0
            Try
                Do While objReader.Read
                    IntCnt = IntCnt + 1
                    If IntCnt = 1 Then
                        ' In append mode this header is written again, so each appended block
                        ' starts with its own header line.
                        objStrmWriter.WriteLine(StrLine)
                    End If
                    StrLine = ""


                    Dim intI As Integer

                    '住所取得()
                    Dim strJusyo As String
                    Dim strJusyoArray() As String
                    ' The lookup result is split on tabs: the first part replaces the stored
                    ' prefecture, and the second part replaces the stored city.
                    strJusyo = MjComTranslator.P_GetTransPostNoPrefCityNm(objReader("PostNo").ToString & "", objReader("CityCd").ToString & "", 6)
                    Dim strTodouhuken As String
                    Dim strSikutyouson As String
                    strTodouhuken = ""
                    strSikutyouson = ""
                    ' A blank or Nothing lookup leaves both names empty, so the stored PrefName
                    ' and CityName are used instead.
                    If Trim(strJusyo + Space(1)) <> "" Then
                        strJusyoArray = strJusyo.Split(vbTab)
                        If UBound(strJusyoArray) >= 0 Then
                            strTodouhuken = strJusyoArray(0)
                        End If
                        If UBound(strJusyoArray) >= 1 Then
                            strSikutyouson = strJusyoArray(1)
                        End If
                    End If


                    For intI = 0 To UBound(aryFieldNmTtl)
                        Dim strFieldNmTtl01 As String
                        strFieldNmTtl01 = aryFieldNmTtl(intI)
                        ' CustomerCd is the first name in the list, so it is written without a
                        ' leading tab; every other branch prefixes one.
                        If strFieldNmTtl01 = "CustomerCd" Then
                            StrLine = StrLine & MjComStringProc.P_GetForCsvSetStringTabSeparate(objReader(aryFieldNmTtl(intI)).ToString & "")
                        ElseIf strFieldNmTtl01 = "E_Mail1E_Mail2" Then

                            'メールアドレス成形　アドレス１、２が設定されていたらアドレス@アドレス２　に成形
                            If Trim(objReader("E_Mail1").ToString & "") <> "" Then
                                If Trim(objReader("E_Mail2").ToString & "") <> "" Then
                                    StrLine = StrLine & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(Trim(objReader("E_Mail1").ToString & "") & "@" & Trim(objReader("E_Mail2").ToString & ""))
                                Else
                                    StrLine = StrLine & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(Trim(objReader("E_Mail1").ToString & ""))
                                End If
                            Else
                                If Trim(objReader("E_Mail2").ToString & "") <> "" Then
                                    StrLine = StrLine & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(Trim(objReader("E_Mail2").ToString & ""))
                                Else
                                    StrLine = StrLine & vbTab
                                End If
                            End If
                        ElseIf strFieldNmTtl01 = "E_MailCell1E_MailCell2" Then

                            'メールアドレス成形　アドレス１、２が設定されていたらアドレス@アドレス２　に成形
                            If Trim(objReader("E_MailCell1").ToString & "") <> "" Then
                                If Trim(objReader("E_MailCell2").ToString & "") <> "" Then
                                    StrLine = StrLine & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(Trim(objReader("E_MailCell1").ToString & "") & "@" & Trim(objReader("E_MailCell2").ToString & ""))
                                Else
                                    StrLine = StrLine & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(Trim(objReader("E_MailCell1").ToString & ""))
                                End If
                            Else
                                If Trim(objReader("E_MailCell2").ToString & "") <> "" Then
                                    StrLine = StrLine & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(Trim(objReader("E_MailCell2").ToString & ""))
                                Else
                                    StrLine = StrLine & vbTab
                                End If
                            End If

                        ElseIf strFieldNmTtl01 = "PrefName" Then
                            ' Example: a lookup of "P<tab>C" writes P here and C in CityName; a
                            ' lookup with no tab still fills PrefName but leaves CityName from the
                            ' table.
                            If strTodouhuken = "" Then
                                StrLine = StrLine & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objReader("PrefName").ToString & "")
                            Else
                                StrLine = StrLine & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(strTodouhuken)
                            End If
                        ElseIf strFieldNmTtl01 = "CityName" Then
                            If strSikutyouson = "" Then
                                StrLine = StrLine & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objReader("CityName").ToString & "")
                            Else
                                StrLine = StrLine & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(strSikutyouson)
                            End If
                        Else
                            StrLine = StrLine & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(objReader(aryFieldNmTtl(intI)).ToString & "")
                        End If
                    Next

                    objStrmWriter.WriteLine(StrLine)


                    '----------------------------------------------------------
                    intCntData = intCntData + 1
                    ' Stops the value from exceeding Maximum when the query returns more rows than
                    ' the grid showed.
                    If intCntData <= ProgressBar1.Maximum Then
                        ProgressBar1.Value = intCntData
                    End If

                    '評価版制限
                    If PubBlnDemo = True Then
                        '実行時
                        If intCntData > 100 Then
                            Exit Do
                        End If
                    End If
                Loop
            Catch except As Exception
                Call S_MsgBox(except.Message.ToString & vbCrLf & "P_PutCsvData 2 " & My.Application.Info.AssemblyName & " " & Me.Name, "S", 1)
                ' Resetting the count suppresses the success message and makes the function return
                ' 0, although lines written before the error stay in the file once it is closed.
                intCntData = 0
            End Try

            ' Closing the writer flushes the buffered lines; the reader and command are then
            ' released, and the bar is reset for the next run.
            objStrmWriter.Close()
            objReader.Close()
            objCmd.Dispose()
            ProgressBar1.Value = 0

        Catch except As Exception
            Call S_MsgBox(except.Message.ToString & vbCrLf & "P_PutCsvDataSystemImport 1 " & My.Application.Info.AssemblyName & " " & Me.Name, "S", 1)
            ' Closes the file if the writer was created before the failure, then returns 0.
            If objStrmWriter IsNot Nothing Then objStrmWriter.Close()
            Exit Function
        End Try

        If intCntData > 0 Then
            If PubBlnDemo = False Then
                Call S_MsgBox(InStrPutFileName & vbCrLf & "に " & intCntData & " 件データを出力しました。", "I", 1)
            Else
                ' In demo mode the message adds a limit note when at least 100 rows were written;
                ' otherwise it adds a plain demo note.
                If intCntData >= 100 Then
                    Call S_MsgBox(InStrPutFileName & vbCrLf & "に " & intCntData & " 件データを出力しました。" & "(評価版制限件数内)", "I", 1)
                Else
                    Call S_MsgBox(InStrPutFileName & vbCrLf & "に " & intCntData & " 件データを出力しました。" & "(評価版)", "I", 1)
                End If
            End If
            ' On success the return value is the number of data rows written, excluding the
            ' header.
            P_PutCsvDataSystemImport = intCntData
        End If


    End Function

End Class
