' Turns stored codes and settings into display strings: bill category names, a chassis-number
' prefix cut from a model code, company details from group 10 of TblMfCarEtc, print layout values
' from CarPrn05.dat, and single entries of TblMfCommon looked up by group and detail code.
' Database access goes through the shared read-only connection PubCnDatRo; the methods here that
' open it do so via P_JetMdbOpenDataMDBRO only when PubBlnOpenModeDataRo is False, and close it
' via S_JetMdbCloseDataMdbRO only when they opened it. P_GetTransCommon is the central lookup,
' called by the group wrappers, the previous closing-date parser and the label loader. Multi-value
' results come back as tab-separated strings whose field positions callers depend on.
Option Strict Off
Option Explicit On

Partial Module MjComTranslator
    '''=========================================================================
    '''<summary>請求区分名称取得</summary>
    '''<returns>請求区分名称(文字列)</returns>
    '''<remarks></remarks>
    '''=========================================================================
    Public Function P_GetBillKubnFrmConst(ByVal InStrBillKubun As String) As String

        Dim StrBillKubun1 As String
        P_GetBillKubnFrmConst = ""
        ' Appending an empty string turns a Nothing argument into an empty string before trimming,
        ' so Nothing and blank input both fall through to the empty result.
        StrBillKubun1 = Trim(InStrBillKubun & "")
        ' Only the codes 1, 2 and 3 get a name, compared after trimming, so " 2 " matches 2 while
        ' "02" or any other value returns an empty string.
        If StrBillKubun1 = "1" Then
            P_GetBillKubnFrmConst = "発生都度請求"
        ElseIf StrBillKubun1 = "2" Then
            P_GetBillKubnFrmConst = "月次一括請求"
        ElseIf StrBillKubun1 = "3" Then
            P_GetBillKubnFrmConst = "請求先マスタ"
        End If
    End Function

    '''=========================================================================
    '''<summary>型式から車台番号の頭を取得</summary>
    '''<returns>車台番号の頭(文字列)</returns>
    '''<remarks></remarks>
    '''=========================================================================
    Public Function P_GetShadaiNoHeadFrmKatashiki(ByVal InStrKatashikiNo As String) As String

        ' The result is the part of the model code after its first hyphen, with a hyphen appended:
        ' "ABC-XYZ1" gives "XYZ1-", "A-B-C" gives "B-C-" because later hyphens are copied, a code
        ' with no hyphen gives just "-", and blank input gives an empty string.
        Dim StrRtn As String = ""
        Dim IntLen As Integer
        Dim strKata As String
        Dim IntCount As Integer
        Dim BlnFlg As Boolean
        Dim StrRtnTmp As String
        Dim StrChr As String

        ' Adding a space before trimming makes a Nothing argument compare as empty instead of
        ' failing.
        If Trim(InStrKatashikiNo & Space(1)) = "" Then

        Else
            InStrKatashikiNo = Trim(InStrKatashikiNo & Space(1))

            StrRtnTmp = ""

            ' BlnFlg turns True at the first separator and stays True, so that character itself is
            ' dropped and every later character is kept.
            BlnFlg = False
            For IntCount = 1 To InStrKatashikiNo.Length
                StrChr = P_GetStringMid(InStrKatashikiNo, IntCount, 1)
                If BlnFlg = False Then
                    ' Half-width and full-width hyphens and both long vowel marks count as the
                    ' separator, so codes typed in either width split the same way.
                    If StrChr = "-" Or StrChr = "ｰ" Or StrChr = "－" Or StrChr = "ー" Then
                        BlnFlg = True
                    End If
                Else
                    StrRtnTmp = StrRtnTmp & StrChr
                End If
            Next IntCount

            ' The trailing hyphen is added even when nothing followed the separator, so "ABC-"
            ' yields "-".
            StrRtn = StrRtnTmp & "-"
        End If

        P_GetShadaiNoHeadFrmKatashiki = StrRtn

    End Function

    '''=========================================================================
    '''<summary>自社情報読込</summary>
    '''<returns>自社情報(タブ区切り文字列)</returns>
    '''<remarks></remarks>
    '''=========================================================================
    Public Function P_JishaJohoReadNewest() As String

        Dim StrSeparate As String       '' セパレータ
        ' Eighteen slots, indexes 0 to 17: 0 to 4 come from the public user fields below, and 5 to
        ' 17 are filled by the row whose DtlKey equals the index, so a missing row leaves its slot
        ' empty.
        Dim StrJYOUSHA(17) As String    '' 自社情報配列
        Dim cnt As Integer
        Dim StrRecord As String
        Dim StrFrom As String
        Dim StrWhere As String
        Dim StrOrder As String
        Dim StrSql As String
        Dim SetCom As OleDb.OleDbCommand
        Dim SetDr As OleDb.OleDbDataReader
        Dim StrDtlKey As String
        Dim strErrMsg As String
        Dim bord As Boolean

        StrSeparate = Space(1)              '' セパレータは半角スペースを使用する

        '' DB項目初期化
        For cnt = 1 To 17
            StrJYOUSHA(cnt) = ""
        Next cnt
        StrJYOUSHA(0) = PubStr_UserName1  '' 自社名1
        StrJYOUSHA(1) = PubStr_UserName2  '' 自社名2
        StrJYOUSHA(2) = PubStr_PostNo     '' 郵便番号
        StrJYOUSHA(3) = PubStr_Pref       '' 都道府県
        StrJYOUSHA(4) = PubStr_City       '' 市区町村

        ' bord records whether this method opened the read-only connection, so that only a
        ' connection opened here is closed, both on the query-error path and after reading.
        bord = False

        If PubBlnOpenModeDataRo = False Then
            If P_JetMdbOpenDataMDBRO(True) = False Then
                '' 失敗したら抜ける
                strErrMsg = "データベースOPENエラー" & vbCrLf & "処理を中止します。"
                S_MsgBox(strErrMsg, "S", 1)
                GoTo P_JishaJohoReadNewest_EXIT
            End If

            bord = True

        End If

        '' SQL文作成
        StrRecord = "SELECT TblMfCarEtc.* "
        StrFrom = "FROM TblMfCarEtc "
        ' Group 10 holds the company rows; detail keys below 5 are left out, since they would land
        ' on slots 0 to 4, which hold the public-field values.
        StrWhere = "WHERE (GrpCd = 10) and (DtlKey >= 5) "
        StrOrder = "ORDER BY DtlKey"

        StrSql = StrRecord & StrFrom & StrWhere & StrOrder

        SetCom = New OleDb.OleDbCommand(StrSql, PubCnDatRo)    '' コマンド作成

        ' A query error reaches the caller after the command and a connection opened here are
        ' released.
        Try
            SetDr = SetCom.ExecuteReader
        Catch
            SetCom.Dispose()
            If bord Then
                S_JetMdbCloseDataMdbRO()
            End If
            Throw
        End Try
        Try

            While SetDr.Read()
                '' キーを文字列に変換する
                StrDtlKey = SetDr.Item("DtlKey").ToString

                ' Key 12 stores a flag rather than text: a trimmed Name1 of 1 becomes 当座 and
                ' anything else, including blank, becomes 普通, written to slot 12.
                If StrDtlKey = "12" Then
                    If Trim(SetDr.Item("Name1").ToString & Space(1)) = "1" Then
                        StrJYOUSHA(Int(Trim(SetDr.Item("DtlKey").ToString & ""))) = "当座"
                    Else
                        StrJYOUSHA(Int(Trim(SetDr.Item("DtlKey").ToString & ""))) = "普通"
                    End If
                ElseIf Int(Trim(SetDr.Item("DtlKey").ToString & "")) <= 17 Then
                    StrJYOUSHA(Int(Trim(SetDr.Item("DtlKey").ToString & ""))) = SetDr.Item("Name1").ToString   '' 名称1
                End If
            End While
        Catch myException As Exception
            strErrMsg = myException.Message.ToString & vbCrLf & "P_GetTransTblMfCarEtc"
            S_MsgBox(strErrMsg, "S", 1)
        End Try

        ' Reached after a read error as well, so the reader and command are released in both
        ' cases.
        SetDr.Close()
        SetCom.Dispose()

        If bord Then
            S_JetMdbCloseDataMdbRO()
        End If

' Also reached when the connection could not be opened; then only slots 0 to 4 carry values and
' the rest stay empty.
P_JishaJohoReadNewest_EXIT:

        StrSeparate = ""
        ' Both branches append a tab, so the result is 18 values each followed by a tab; splitting
        ' it on tabs yields 19 pieces, the last one empty.
        For cnt = 0 To UBound(StrJYOUSHA)
            If cnt = UBound(StrJYOUSHA) Then
                StrSeparate = StrSeparate & StrJYOUSHA(cnt) & vbTab
            Else
                StrSeparate = StrSeparate & StrJYOUSHA(cnt) & vbTab
            End If
        Next cnt

        '' 戻り値に情報を格納する
        P_JishaJohoReadNewest = StrSeparate

    End Function

    '''=========================================================================
    '''<summary>自社情報読込</summary>
    '''<returns>自社情報(タブ区切り文字列)</returns>
    '''<remarks></remarks>
    '''=========================================================================
    Public Function P_JishaJohoRead() As String

        Dim StrSeparate As String       '' セパレータ
        ' Seventeen slots: 0 to 4 from the public user fields, and 5 to 16 filled by the branches
        ' below, which map detail keys to slots in a fixed order rather than by index.
        Dim StrJYOUSHA(16) As String    '' 自社情報配列
        Dim cnt As Integer
        Dim StrRecord As String
        Dim StrFrom As String
        Dim StrWhere As String
        Dim StrOrder As String
        Dim StrSql As String
        Dim SetCom As OleDb.OleDbCommand
        Dim SetDr As OleDb.OleDbDataReader
        Dim StrDtlKey As String
        Dim strErrMsg As String
        Dim bord As Boolean

        StrSeparate = Space(1)              '' セパレータは半角スペースを使用する

        '' DB項目初期化
        For cnt = 1 To 16
            StrJYOUSHA(cnt) = ""
        Next cnt
        StrJYOUSHA(0) = PubStr_UserName1  '' 自社名1
        StrJYOUSHA(1) = PubStr_UserName2  '' 自社名2
        StrJYOUSHA(2) = PubStr_PostNo     '' 郵便番号
        StrJYOUSHA(3) = PubStr_Pref       '' 都道府県
        StrJYOUSHA(4) = PubStr_City       '' 市区町村

        ' As in P_JishaJohoReadNewest, bord marks a connection opened here, so only that one is
        ' closed again.
        bord = False

        If PubBlnOpenModeDataRo = False Then
            If P_JetMdbOpenDataMDBRO(True) = False Then
                '' 失敗したら抜ける
                strErrMsg = "データベースOPENエラー" & vbCrLf & "処理を中止します。"
                S_MsgBox(strErrMsg, "S", 1)
                GoTo P_JishaJohoRead_EXIT
            End If

            bord = True

        End If

        '' SQL文作成
        StrRecord = "SELECT TblMfCarEtc.* "
        StrFrom = "FROM TblMfCarEtc "
        StrWhere = "WHERE (GrpCd = 10) and (DtlKey >= 5) "
        StrOrder = "ORDER BY DtlKey"

        StrSql = StrRecord & StrFrom & StrWhere & StrOrder

        SetCom = New OleDb.OleDbCommand(StrSql, PubCnDatRo)    '' コマンド作成

        Try
            SetDr = SetCom.ExecuteReader
        Catch
            SetCom.Dispose()
            If bord Then
                S_JetMdbCloseDataMdbRO()
            End If
            Throw
        End Try
        Try

            While SetDr.Read()
                '' キーを文字列に変換する
                StrDtlKey = SetDr.Item("DtlKey").ToString
                ' Keys 5 to 8 go to slots 5 to 8, then keys 10, 11, 13, 14 and 15 go to slots 9 to
                ' 13, key 12 to slot 14, key 9 to slot 15 and key 16 to slot 16; other keys such
                ' as 17 are ignored. This is the same field order P_JishaJohoReadOld builds, but
                ' differs from P_JishaJohoReadNewest, where the slot equals the key.
                If StrDtlKey = "5" Then                 '' 会社名
                    StrJYOUSHA(5) = SetDr.Item("Name1").ToString
                ElseIf StrDtlKey = "6" Then             '' 事業所名
                    StrJYOUSHA(6) = SetDr.Item("Name1").ToString
                ElseIf StrDtlKey = "7" Then             '' 住所・・・は未使用
                    StrJYOUSHA(7) = SetDr.Item("Name1").ToString
                ElseIf StrDtlKey = "8" Then             '' 番地、ビル名
                    StrJYOUSHA(8) = SetDr.Item("Name1").ToString
                    StrSeparate = StrSeparate & vbTab & P_GetTransTblMfCarEtc(10, 8, 0)
                ElseIf StrDtlKey = "10" Then            '' 銀行名
                    StrJYOUSHA(9) = SetDr.Item("Name1").ToString
                ElseIf StrDtlKey = "11" Then            '' 銀行支店名
                    StrJYOUSHA(10) = SetDr.Item("Name1").ToString
                ElseIf StrDtlKey = "13" Then            '' 口座名義
                    StrJYOUSHA(11) = SetDr.Item("Name1").ToString
                ElseIf StrDtlKey = "14" Then            '' 日付情報
                    StrJYOUSHA(12) = SetDr.Item("Name1").ToString
                ElseIf StrDtlKey = "15" Then            '' 登録番号
                    StrJYOUSHA(13) = SetDr.Item("Name1").ToString
                ElseIf StrDtlKey = "12" Then            '' 普通・当座 
                    If Trim(SetDr.Item("Name1").ToString & Space(1)) = "1" Then
                        StrJYOUSHA(14) = "当座"
                    Else
                        StrJYOUSHA(14) = "普通"
                    End If
                ElseIf StrDtlKey = "9" Then             '' 連絡先
                    StrJYOUSHA(15) = SetDr.Item("Name1").ToString
                ElseIf StrDtlKey = "16" Then             '' ファクトリー名
                    StrJYOUSHA(16) = SetDr.Item("Name1").ToString
                End If
            End While
        Catch myException As Exception
            strErrMsg = myException.Message.ToString & vbCrLf & "P_GetTransTblMfCarEtc"
            S_MsgBox(strErrMsg, "S", 1)
        End Try

        SetDr.Close()
        SetCom.Dispose()

        If bord Then
            S_JetMdbCloseDataMdbRO()
        End If

' Also the target when the connection fails, leaving slots 5 to 16 empty.
P_JishaJohoRead_EXIT:

        StrSeparate = ""
        ' Each of the 17 values is followed by a tab, so the string ends with a tab.
        For cnt = 0 To UBound(StrJYOUSHA)
            If cnt = UBound(StrJYOUSHA) Then
                StrSeparate = StrSeparate & StrJYOUSHA(cnt) & vbTab
            Else
                StrSeparate = StrSeparate & StrJYOUSHA(cnt) & vbTab
            End If
        Next cnt

        '' 戻り値に情報を格納する
        P_JishaJohoRead = StrSeparate

    End Function

    '''=========================================================================
    '''<summary>自社情報読込</summary>
    '''<returns>自社情報(タブ区切り文字列)</returns>
    '''<remarks></remarks>
    '''=========================================================================
    Public Function P_JishaJohoReadOld() As String

        Dim StrJishaJohoRet As String
        Dim cnt As Integer
        Dim StrSeparate As String

        '' DB項目初期化
        StrSeparate = Space(1)                      '' セパレータは半角スペースを使用する
        ' A 17-field string of single spaces is set as the return value first; the full result
        ' assigned at the end replaces it.
        For cnt = 1 To 16
            StrSeparate = StrSeparate & vbTab & Space(1)
        Next cnt
        P_JishaJohoReadOld = StrSeparate


        ' P_GetTransTblMfCarEtc is called with group 10 and one detail key per field, so this
        ' version does one lookup per value; the 17 fields are joined with tabs between them and
        ' no trailing tab, in the same order as P_JishaJohoRead.
        StrSeparate = PubStr_UserName1 & vbTab & PubStr_UserName2 & vbTab & PubStr_PostNo _
                        & vbTab & PubStr_Pref & vbTab & PubStr_City       '' 自社名1・自社名2・郵便番号・都道府県・市区町村
        StrSeparate = StrSeparate & vbTab & P_GetTransTblMfCarEtc(10, 5, 0)          '' 会社名
        StrSeparate = StrSeparate & vbTab & P_GetTransTblMfCarEtc(10, 6, 0)          '' 事業所名
        StrSeparate = StrSeparate & vbTab & P_GetTransTblMfCarEtc(10, 7, 0)          '' 住所(未使用)
        StrSeparate = StrSeparate & vbTab & P_GetTransTblMfCarEtc(10, 8, 0)          '' 番地、ビル名
        StrSeparate = StrSeparate & vbTab & P_GetTransTblMfCarEtc(10, 10, 0)         '' 銀行名
        StrSeparate = StrSeparate & vbTab & P_GetTransTblMfCarEtc(10, 11, 0)         '' 銀行支店名
        StrSeparate = StrSeparate & vbTab & P_GetTransTblMfCarEtc(10, 13, 0)         '' 口座名義
        StrSeparate = StrSeparate & vbTab & P_GetTransTblMfCarEtc(10, 14, 0)         '' 日付情報
        StrSeparate = StrSeparate & vbTab & P_GetTransTblMfCarEtc(10, 15, 0)         '' 登録番号

        ' The account type is decided from the returned code: 1 gives 当座 and any other value,
        ' including an empty result, gives 普通.
        StrJishaJohoRet = P_GetTransTblMfCarEtc(10, 12, 0)            '' 普通・当座
        If Trim(StrJishaJohoRet & Space(1)) = "1" Then
            StrSeparate = StrSeparate & vbTab & "当座"
        Else
            StrSeparate = StrSeparate & vbTab & "普通"
        End If

        StrSeparate = StrSeparate & vbTab & P_GetTransTblMfCarEtc(10, 9, 0)          '' 連絡先
        StrSeparate = StrSeparate & vbTab & P_GetTransTblMfCarEtc(10, 16, 0)         '' ファクトリー名

        P_JishaJohoReadOld = StrSeparate

    End Function


    '''==========================================================================
    '''<summary>印刷余白取得（初期値をセット）</summary>
    '''<param name="InIntPaperType">[IN]帳票マスタ.用紙タイプ</param>
    '''<returns>文字列（符号なし小数点第１位、カンマ区切り）</returns>
    '''<remarks></remarks>
    '''==========================================================================
    Function P_GetPrintMarginInfo(ByVal InIntPaperType As Integer) As String
        ' Comma-separated defaults; the leading comma makes index 0 empty, so index N lines up
        ' with line N of the settings file. Indexes 1 to 12 are the values checked as numeric when
        ' read, 13 onward hold captions and flags, and the run of trailing commas leaves empty
        ' slots past index 30 for the later cases.
        Const StrDefalutData As String = ",5.0,5.0,0,0.0,5.0,0,10.0,15.0,0,10.0,15.0,0,※お見積書※,下記の通り御見積申し上げます。,1,25,1,あと,お返しは,1,◎お支払い不足金額は,◎お支払い超過金額は,1,1,1,1,1,1,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,"

        Dim strDataArr() As String = StrDefalutData.Split(CChar(","))

        Dim strCarPrn As String
        Dim blnChk As Boolean
        Dim IntGyouCnt As Integer

        ' Dir returns an empty string when CarPrn05.dat is absent from the current path, and then
        ' the defaults are used unchanged.
        If Dir(PubStrCurrentPath & "CarPrn05.dat", FileAttribute.Normal) <> "" Then

            Dim sr As System.IO.StreamReader = Nothing
            Try

                ' The file is read as UTF-16 text.
                sr = New System.IO.StreamReader(PubStrCurrentPath & "CarPrn05.dat", System.Text.Encoding.GetEncoding("unicode"))

                IntGyouCnt = 0
                blnChk = False
                ' The outer loop runs exactly once, since blnChk is set right after the inner loop
                ' has read the file to its end.
                While blnChk = False
                    Do While sr.Peek > -1
                        strCarPrn = sr.ReadLine
                        IntGyouCnt = IntGyouCnt + 1

                        If IntGyouCnt >= 1 And IntGyouCnt <= 12 Then
                            If IsNumeric(Trim(strCarPrn & Space(1))) Then
                                strDataArr(IntGyouCnt) = strCarPrn
                            Else

                                Select Case IntGyouCnt
                                    Case 1
                                        strDataArr(IntGyouCnt) = "10"

                                    Case 2
                                        strDataArr(IntGyouCnt) = "15"

                                    Case 4
                                        strDataArr(IntGyouCnt) = "5"

                                    Case 5
                                        strDataArr(IntGyouCnt) = "10"

                                    Case 7
                                        strDataArr(IntGyouCnt) = "10"

                                    Case 8
                                        strDataArr(IntGyouCnt) = "10"

                                    Case 10
                                        strDataArr(IntGyouCnt) = "10"

                                    Case 11
                                        strDataArr(IntGyouCnt) = "10"

                                    Case Else
                                        strDataArr(IntGyouCnt) = "0"
                                End Select

                            End If

                        Else
                            ' Lines after 12 are copied as they are; a file longer than the array
                            ' makes this assignment fail, and the Catch reports it while keeping
                            ' the lines already stored.
                            strDataArr(IntGyouCnt) = strCarPrn
                        End If
                    Loop

                    blnChk = True
                End While
                sr.Close()

            Catch ex As Exception
                If sr IsNot Nothing Then sr.Close()
                Call S_MsgBox(ex.Message.ToString & vbCrLf & "P_GetPrintMarginInfo1", "S", 1)
            End Try

        End If

        strCarPrn = ""

        ' Each paper type picks its own slots and joins them with tabs; with no file, type 2 gives
        ' 5.0, 5.0, 1, あと, お返しは, 1, 1, 1. Paper types not listed return an empty string.
        Select Case InIntPaperType
            Case 1
                strCarPrn = strCarPrn & strDataArr(7) & vbTab & strDataArr(8) & vbTab & strDataArr(13) & vbTab & strDataArr(14) & vbTab & strDataArr(17) & vbTab & strDataArr(18) & vbTab & strDataArr(19) & vbTab & strDataArr(23) & vbTab & strDataArr(26) & vbTab & strDataArr(27)

            Case 2
                strCarPrn = strCarPrn & strDataArr(1) & vbTab & strDataArr(2) & vbTab & strDataArr(17) & vbTab & strDataArr(18) & vbTab & strDataArr(19) & vbTab & strDataArr(23) & vbTab & strDataArr(26) & vbTab & strDataArr(27)

            Case 3
                strCarPrn = strCarPrn & strDataArr(10) & vbTab & strDataArr(11) & vbTab & strDataArr(15) & vbTab & strDataArr(20) & vbTab & strDataArr(21) & vbTab & strDataArr(22) & vbTab & strDataArr(24) & vbTab & strDataArr(25)

            Case 4
                strCarPrn = strCarPrn & strDataArr(4) & vbTab & strDataArr(5) & vbTab & strDataArr(15) & vbTab & strDataArr(20) & vbTab & strDataArr(21) & vbTab & strDataArr(22) & vbTab & strDataArr(24)


            Case 10
                '売掛見積書伝票　ヘッダ位置

                strCarPrn = ""
                If UBound(strDataArr) >= 28 Then
                    If IsNumeric(Trim(strDataArr(28) & Space(1))) Then
                        strCarPrn = strDataArr(28)
                    End If
                End If

                If strCarPrn = "" Then
                    '該当値が取得できない時（一度も初期画面にて印刷位置を保存していない時）
                    strCarPrn = P_TransGetDefaultFile(1)
                End If


            Case 11
                '売掛見積書伝票　明細印刷区分（消費税全額か、課税対象額のみか）

                strCarPrn = ""
                If UBound(strDataArr) >= 29 Then
                    If IsNumeric(Trim(strDataArr(29) & Space(1))) Then
                        strCarPrn = strDataArr(29)
                    End If
                End If

                If strCarPrn = "" Then
                    '該当値が取得できない時（一度も初期画面にて印刷位置を保存していない時）
                    strCarPrn = "1"
                End If


            Case 12

                '見積書・請求書・領収書　印刷　ファイルから取得(請求書1枚で出す印刷の折りグセ)
                strCarPrn = ""
                If UBound(strDataArr) >= 30 Then
                    If Trim(strDataArr(30) & "") = "2" Then
                        strCarPrn = "2"
                    Else
                        strCarPrn = "1"
                    End If
                End If

            Case Else
                '処理なし

        End Select

        P_GetPrintMarginInfo = strCarPrn

    End Function

    ''' <summary>
    ''' 共通データの読込
    ''' </summary>
    ''' <param name="InStrGrpCd">[IN]</param>
    ''' <param name="InStrDtlCd">[IN]</param>
    ''' <returns></returns>
    ''' <remarks>InIntOutField
    ''' 0: ＤＴＬ_ＮＭ
    ''' 1: ＤＴＬ_ＫＮ
    ''' 2: 表示順
    ''' 3: Text_１
    ''' 4: Text_２
    ''' 5: Text_３
    ''' 6: Dbl_１
    ''' 7: Dbl_２
    ''' 8: Dbl_３
    ''' 99: すべての項目</remarks>
    Function P_GetTransCommon(ByVal InStrGrpCd As String, ByVal InStrDtlCd As String, ByVal InIntOutField As Integer) As String
        Dim blnFlg As Boolean
        Dim SetCom As OleDb.OleDbCommand
        Dim SetDr As OleDb.OleDbDataReader
        Dim StrRecord As String
        Dim StrFrom As String
        Dim StrWhere As String
        Dim StrSql As String
        Dim StrErrMsg As String
        Dim NewDtlCd As Long

        ' The default result depends on the requested field: empty for the text fields 0, 1, 3, 4
        ' and 5, and 0 for the others, including 99. It is what the caller gets when the codes are
        ' not numeric, the connection fails or no row matches.
        If InIntOutField = 0 Or InIntOutField = 1 Or InIntOutField = 3 _
        Or InIntOutField = 4 Or InIntOutField = 5 Then
            '' 名称１・名称２・TEXT１.TEXT2.TEXT3の時は文字列
            P_GetTransCommon = ""
        Else
            '' 数値の時(ID含む)
            P_GetTransCommon = CStr(0)
        End If

        ' And binds tighter than Or, so this matches group 10000 or 10001 with detail 0; for those
        ' the default becomes three zeros joined by tabs, which
        ' P_GetTransCommonZenakaiUrikakeShimeDay treats as no data.
        If InStrGrpCd = "10000" And InStrDtlCd = "0" Or InStrGrpCd = "10001" And InStrDtlCd = "0" Then
            '' 一番最後にある収入項目、経費項目の時
            P_GetTransCommon = "0" & vbTab & "0" & vbTab & "0"
        End If

        ' Non-numeric codes return the default without touching the database, which also keeps the
        ' Int conversions below from failing.
        If Not IsNumeric(Trim(InStrGrpCd & Space(1))) Or Not IsNumeric(Trim(InStrDtlCd & Space(1))) Then
            '' グループコード・詳細コードが必要
            Exit Function
        End If

        ' blnFlg marks a connection opened by this method, so that only such a connection is
        ' closed here.
        blnFlg = False
        If PubBlnOpenModeDataRo = False Then
            If P_JetMdbOpenDataMDBRO(True) = False Then
                '' 失敗したら抜ける
                StrErrMsg = "データベースOPENエラー" & vbCrLf & "処理を中止します。"
                S_MsgBox(StrErrMsg, "S", 1)
                GoTo P_GetTransCommon_Exit
            End If

            blnFlg = True

        End If

        ''SQL文作成

        If InStrGrpCd = "10000" And InStrDtlCd = "0" Or InStrGrpCd = "10001" And InStrDtlCd = "0" Then
            '' 一番最後にある収入項目、経費項目の時
            InIntOutField = 99
            StrWhere = "WHERE (GRP_CD =" & Int(InStrGrpCd) & ") "
            ' A detail 0 request is redirected to the row with the highest DTL_CD in the group,
            ' and the output switches to all fields; a maximum of 0 means the group has no rows
            ' and the three-zero default is returned.
            NewDtlCd = P_GetMaxValue("TblMfCommon", "DTL_CD", StrWhere)

            If NewDtlCd = 0 Then
                GoTo P_GetTransCommon_Exit
            Else
                InStrDtlCd = NewDtlCd.ToString()
            End If

        End If

        StrRecord = "SELECT TblMfCommon.* "
        StrFrom = "FROM TblMfCommon "
        ' Int drops any fraction, so a detail code of 15.7 queries detail 15.
        StrWhere = "WHERE GRP_CD = " & Int(InStrGrpCd) & " AND " _
                        & "DTL_CD = " & Int(InStrDtlCd) & " "

        StrSql = StrRecord & StrFrom & StrWhere

        SetCom = New OleDb.OleDbCommand(StrSql, PubCnDatRo)    '' コマンド作成

        ' A query error reaches the caller instead of the message box, after the command and a
        ' connection opened here are released.
        Try
            SetDr = SetCom.ExecuteReader
        Catch
            SetCom.Dispose()
            If blnFlg = True Then
                S_JetMdbCloseDataMdbRO()
            End If
            Throw
        End Try

        Try
            ' Only the first row is read; HasRows tells a found row from none, and with none the
            ' default set above remains.
            SetDr.Read()

            If SetDr.HasRows Then
                '' 取得出来た時

                Select Case InIntOutField
                    Case 0
                        '' 名称
                        P_GetTransCommon = SetDr.Item("DTL_NM").ToString & ""

                    Case 1
                        '' 名称
                        P_GetTransCommon = SetDr.Item("DTL_KN").ToString & ""

                    ' The numeric fields fall back to 0 when the column is Null or not numeric, so
                    ' these cases return numeric text.
                    Case 2
                        '' ID(数値型)
                        If IsNumeric(SetDr.Item("SORT_ID").ToString) Then
                            P_GetTransCommon = SetDr.Item("SORT_ID").ToString
                        Else
                            P_GetTransCommon = "0"
                        End If

                    Case 3
                        '' TEXT１
                        P_GetTransCommon = SetDr.Item("TxtYobi1").ToString & ""

                    Case 4
                        '' TEXT2
                        P_GetTransCommon = SetDr.Item("TxtYobi2").ToString & ""

                    Case 5
                        '' TEXT3
                        P_GetTransCommon = SetDr.Item("TxtYobi3").ToString & ""

                    Case 6
                        '' 数値１
                        If IsNumeric(SetDr.Item("DblYobi1").ToString) Then
                            P_GetTransCommon = SetDr.Item("DblYobi1").ToString
                        Else
                            P_GetTransCommon = "0"
                        End If

                    Case 7
                        '' 数値２
                        If IsNumeric(SetDr.Item("DblYobi2").ToString) Then
                            P_GetTransCommon = SetDr.Item("DblYobi2").ToString
                        Else
                            P_GetTransCommon = "0"
                        End If

                    Case 8
                        '' 数値３
                        If IsNumeric(SetDr.Item("DblYobi3").ToString) Then
                            P_GetTransCommon = SetDr.Item("DblYobi3").ToString
                        Else
                            P_GetTransCommon = "0"
                        End If

                    ' Trimmed DTL_CD, DTL_NM and DTL_KN joined by tabs; this is the three-part
                    ' form returned for a detail 0 request.
                    Case 99
                        'すべての項目

                        P_GetTransCommon = Trim(SetDr.Item("DTL_CD").ToString & "") & vbTab & Trim(SetDr.Item("DTL_NM").ToString & "") & vbTab & Trim(SetDr.Item("DTL_KN").ToString & "")

                End Select
            End If

        Catch myException As Exception
            ' A failure while reading shows a message box and returns whatever result had been set
            ' before it.
            StrErrMsg = myException.Message.ToString & vbCrLf & "P_GetTransCommon"
            S_MsgBox(StrErrMsg, "S", 1)
        End Try

        SetDr.Close()
        SetCom.Dispose()
        If blnFlg = True Then
            S_JetMdbCloseDataMdbRO()
        End If

P_GetTransCommon_Exit:

    End Function

    ''' <summary>
    ''' 共通データの読込(取引区分)
    ''' </summary>
    ''' <param name="InStrDtlCd">[IN]</param>
    ''' <returns></returns>
    ''' <remarks>InIntOutField
    ''' 0: ＤＴＬ_ＮＭ
    ''' 1: ＤＴＬ_ＫＮ
    ''' 2: 表示順
    ''' 3: Text_１
    ''' 4: Text_２
    ''' 5: Text_３
    ''' 6: Dbl_１
    ''' 7: Dbl_２
    ''' 8: Dbl_３</remarks>
    Function P_GetTransCommonKbnTraide(ByVal InStrDtlCd As String, ByVal InIntOutField As Integer) As String
        ' Trade category entries are group 15 of TblMfCommon.
        P_GetTransCommonKbnTraide = P_GetTransCommon("15", InStrDtlCd, InIntOutField)
    End Function

    ''' <summary>
    ''' 前回売掛確定時の売掛締め日付の読込
    ''' </summary>
    ''' <param name="OutStrShimeYYYY">[OUT]前回売掛締め日付(西暦)</param>
    ''' <param name="OutStrShimeMM">[OUT]前回売掛締め日付(月)</param>
    ''' <param name="OutStrShimeDD">[OUT]前回売掛締め日付(日)</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function P_GetTransCommonZenakaiUrikakeShimeDay(ByRef OutStrShimeYYYY As String _
                                                  , ByRef OutStrShimeMM As String _
                                                  , ByRef OutStrShimeDD As String) As String
        Dim strRtn As String = ""
        Dim strUrikake As String
        Dim strUrikakeArr() As String
        Dim strUrikakeRet As String

        ' Product kind 4 reads group 10001 and all others group 10000; detail 0 makes
        ' P_GetTransCommon return the row with the highest DTL_CD in that group.
        If PubIntProductOfKind = 4 Then
            strUrikake = CStr(10001) '取引情報
        Else
            strUrikake = CStr(10000) '支払方法
        End If

        strUrikakeRet = P_GetTransCommon(strUrikake, "0".ToString, 0)
        strUrikakeArr = strUrikakeRet.Split(CChar(vbTab))


        ' The outputs are cleared before parsing, so every path that finds no usable row leaves
        ' them empty and returns an empty string.
        OutStrShimeYYYY = ""
        OutStrShimeMM = ""
        OutStrShimeDD = ""

        ' A usable answer has exactly three tab-separated parts; any part equal to 0, as in the
        ' three-zero default for an empty group or a failed connection, means there is no previous
        ' closing.
        If UBound(strUrikakeArr) = 2 Then
            If (strUrikakeArr(0) <> "0") And (strUrikakeArr(1) <> "0") And (strUrikakeArr(2) <> "0") Then
                P_IsDate(Trim(strUrikakeArr(1) & ""))
                ' The third part (DTL_KN) carries the closing date as YYYYMM or YYYYMMDD. With six
                ' characters the day comes from P_GetDateFinishDay applied to the first of that
                ' month, keeping the last two characters of the formatted result; other lengths
                ' leave the outputs empty.
                Select Case (Trim(strUrikakeArr(2) & "").Length)

                    Case 6
                        OutStrShimeYYYY = P_GetStringLeft(strUrikakeArr(2), 4)
                        OutStrShimeMM = P_GetStringMid(strUrikakeArr(2), 5, 2)
                        OutStrShimeDD = P_GetStringRight(P_DateFormat2(P_GetDateFinishDay(OutStrShimeYYYY & "/" & OutStrShimeMM & "/01"), 201), 2)

                    Case 8
                        OutStrShimeYYYY = P_GetStringLeft(strUrikakeArr(2), 4)
                        OutStrShimeMM = P_GetStringMid(strUrikakeArr(2), 5, 2)
                        OutStrShimeDD = P_GetStringMid(strUrikakeArr(2), 7, 2)

                    Case Else
                        '何もしない

                End Select

                ' For six- or eight-character input this is the year, month and day run together;
                ' otherwise it stays empty.
                strRtn = OutStrShimeYYYY & OutStrShimeMM & OutStrShimeDD
            End If
        End If

        P_GetTransCommonZenakaiUrikakeShimeDay = strRtn

    End Function

    ''' <summary>
    ''' 共通データの読込(顧客区分)
    ''' </summary>
    ''' <param name="InStrDtlCd">[IN]</param>
    ''' <returns></returns>
    ''' <remarks>InIntOutField
    ''' 0: ＤＴＬ_ＮＭ
    ''' 1: ＤＴＬ_ＫＮ
    ''' 2: 表示順
    ''' 3: Text_１
    ''' 4: Text_２
    ''' 5: Text_３
    ''' 6: Dbl_１
    ''' 7: Dbl_２
    ''' 8: Dbl_３</remarks>
    Function P_GetTransCommonKbnCustomer(ByVal InStrDtlCd As String, ByVal InIntOutField As Integer) As String
        ' Customer category entries are group 16 of TblMfCommon.
        P_GetTransCommonKbnCustomer = P_GetTransCommon("16", InStrDtlCd, InIntOutField)
    End Function

    ''' <summary>
    ''' 共通データの読込（請求区分）
    ''' </summary>
    ''' <param name="InStrDtlCd">[IN]</param>
    ''' <param name="InIntOutField">[IN]</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function P_GetTransCommonBillKubun(ByVal InStrDtlCd As String, ByVal InIntOutField As Integer) As String
        ' Bill category entries are group 12 of TblMfCommon.
        P_GetTransCommonBillKubun = P_GetTransCommon("12", InStrDtlCd, InIntOutField)
    End Function
    ''' <summary>
    ''' 共通データの読込(ラベル、日付ラベルデータ取得)
    ''' </summary>
    ''' <param name="OutStrChkEtcFlg">[OUT]（チェックボックス関連）1～10。1：配車日 2：売上日付、集計日 3：納品日付 4：作業日付 5：未使用 6：未使用 7：請求日付 8：未使用 9:未使用</param>
    ''' <param name="OutStrlbltxtDate">[OUT]（日付データ取得）1～5　1:OK日～日、2:OK日付～OK日付 3:７日〜７日　4:OK月、5：OK月～OK月</param>
    ''' <param name="OutStrlblDateStaEnd">[OUT]（日付ラベルデータ取得）1～8 1:OK日～ 2:会員期間設定状況 3:OKファイル顧客登録情報マスタにてデータ区分を選択してフォームロード時にフォーカス　4:見積書発行事前調査 5:見積書発行事後調査 6:返品期間 7:会員更新期間
    ''' </param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function P_GetTransCommonCustLabel(ByRef OutStrChkEtcFlg() As String _
                                  , ByRef OutStrlbltxtDate() As String _
                                  , ByRef OutStrlblDateStaEnd() As String) As Boolean

        Dim blnRet As Boolean
        Dim intCntRet As Integer

        P_GetTransCommonCustLabel = False
        ' Index 0 of each array is unused: the loops below fill 1 to 10, 1 to 5 and 1 to 8 from
        ' groups 100, 101 and 102, with the detail code equal to the index and field 0 (DTL_NM)
        ' each time.
        ReDim OutStrChkEtcFlg(10)
        ReDim OutStrlbltxtDate(5)
        ReDim OutStrlblDateStaEnd(8)

        blnRet = False

        ' The connection is opened once here when none is open, around all 23 lookups; blnRet
        ' marks that it was opened here, so it is closed after them.
        If PubBlnOpenModeDataRo = False Then
            If P_JetMdbOpenDataMDBRO(True) = False Then
                '' 失敗したら抜ける
                Dim strErrMsg As String
                strErrMsg = "データベースOPENエラー" & vbCrLf & "処理を中止します。"
                S_MsgBox(strErrMsg, "S", 1)
                ' On this path the function returns False, with the resized arrays holding no
                ' values.
                GoTo P_GetTransCommonCustLabel_EXIT
            End If

            blnRet = True
        End If

        For intCntRet = 1 To UBound(OutStrChkEtcFlg)
            OutStrChkEtcFlg(intCntRet) = P_GetTransCommon(CStr(100), CStr(intCntRet), 0)
        Next intCntRet

        For intCntRet = 1 To UBound(OutStrlbltxtDate)
            OutStrlbltxtDate(intCntRet) = P_GetTransCommon(CStr(101), CStr(intCntRet), 0)
        Next intCntRet

        For intCntRet = 1 To UBound(OutStrlblDateStaEnd)
            OutStrlblDateStaEnd(intCntRet) = P_GetTransCommon(CStr(102), CStr(intCntRet), 0)
        Next intCntRet

        If blnRet = True Then
            S_JetMdbCloseDataMdbRO()
        End If

        ' True is returned once the loops finish, even if entries are missing; those hold the
        ' empty default of P_GetTransCommon.
        P_GetTransCommonCustLabel = True

P_GetTransCommonCustLabel_EXIT:

    End Function

End Module
