' Converts stored codes into display text and settings for the rest of the program. It handles
' fixed code-to-label mappings, name lookups in the TblMfCommon master by group and detail code,
' company information from group 10 of TblMfCarEtc, and print settings from CarPrn05.dat under
' PubStrCurrentPath. The database readers share one pattern. When PubBlnOpenModeDataRo is false
' they open the read-only data connection themselves, query through PubCnDatRo, and close it
' afterwards only if they opened it, so a caller that already holds it open keeps it open. Results
' are strings, and multiple values are joined by tab characters in fixed positions.
Partial Module MjComTranslator

    ''' <summary>
    ''' Maps billing code "1", "2" or "3" to its label. Any other value gives an empty string,
    ''' including Nothing, because appending "" turns Nothing into "" before Trim.
    ''' </summary>
    Public Function P_GetBillKubnFrmConst(ByVal InStrBillKubun As String) As String

        Dim StrRtn As String = ""
        Select Case Trim(InStrBillKubun & "")
            Case "1"
                StrRtn = "発生都度請求"
            Case "2"
                StrRtn = "月次一括請求"
            Case "3"
                StrRtn = "請求先マスタ"
        End Select
        P_GetBillKubnFrmConst = StrRtn
    End Function

    ''' <summary>
    ''' Returns the part of a model code after its first hyphen-like character, with "-" appended.
    ''' For example, "ABC-123" gives "123-", and "AB-12-3" gives "12-3-" because later hyphens are
    ''' copied as ordinary characters. Input without any separator gives just "-", and blank or
    ''' Nothing input gives "".
    ''' </summary>
    Public Function P_GetShadaiNoHeadFrmKatashiki(ByVal InStrKatashikiNo As String) As String

        Dim ip As Integer
        Dim StrRtn As String = ""

        ' Appending a space before Trim turns Nothing into an empty string, so a null argument is
        ' treated as blank.
        If Trim(InStrKatashikiNo & Space(1)) = "" Then
            P_GetShadaiNoHeadFrmKatashiki = StrRtn
            Exit Function
        End If

        InStrKatashikiNo = Trim(InStrKatashikiNo & Space(1))
        Dim StrWork As String = ""
        Dim StrTmp As String
        Dim Iflg As Boolean = False

        ' Scans one character at a time with P_GetStringMid, starting at position 1. Iflg flips
        ' once at the first separator, and every later character is copied.
        For ip = 1 To InStrKatashikiNo.Length
            StrTmp = P_GetStringMid(InStrKatashikiNo, ip, 1)
            If Not Iflg Then
                ' Four separators are recognised: the ASCII hyphen, the half-width katakana
                ' prolonged mark, the full-width hyphen-minus and the full-width prolonged mark.
                If StrTmp = "-" Or StrTmp = "ｰ" Or StrTmp = "－" Or StrTmp = "ー" Then
                    Iflg = True
                End If
            Else
                StrWork = StrWork & StrTmp
            End If
        Next

        ' The trailing "-" is added even when nothing followed the separator.
        StrRtn = StrWork & "-"
        P_GetShadaiNoHeadFrmKatashiki = StrRtn

    End Function

    ''' <summary>
    ''' Builds an 18-field record in which every field is followed by a tab. Fields 0–4 come from
    ''' the Pub user name and address globals, and fields 5–17 come from group 10 of TblMfCarEtc,
    ''' with each row's DtlKey used directly as the field index. Keys above 17 are skipped, and keys
    ''' with no row leave empty fields.
    ''' </summary>
    Public Function P_JishaJohoReadNewest() As String

        Dim CmJ As OleDb.OleDbCommand
        Dim DrJ As OleDb.OleDbDataReader
        Dim Il As Integer
        Dim StrReadInfo(17) As String
        Dim StrTMP As String = Space(1)
        Dim StrSql1 As String '文字列操作用
        Dim StrSql2 As String
        Dim StrSql3 As String
        Dim StrSql4 As String
        Dim StrSql As String '実行SQL
        Dim Sqlerr As String
        Dim StrCondition As String '条件
        Dim BlnJetOpen As Boolean

        For Il = 1 To 17
            StrReadInfo(Il) = ""
        Next
        StrReadInfo(0) = PubStr_UserName1
        StrReadInfo(1) = PubStr_UserName2
        StrReadInfo(2) = PubStr_PostNo
        StrReadInfo(3) = PubStr_Pref
        StrReadInfo(4) = PubStr_City

        '20061102 ADD START
        'テーブルをオープン
        BlnJetOpen = False
        ' If the open fails, the function jumps straight to building the result, so the globals
        ' are still returned and the remaining fields stay empty.
        If Not PubBlnOpenModeDataRo Then
            If Not P_JetMdbOpenDataMDBRO() Then
                S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                GoTo L_EXT
            Else
                BlnJetOpen = True
            End If
        End If
        '20061102 ADD END

        StrSql1 = "SELECT TblMfCarEtc.* "
        StrSql2 = "FROM TblMfCarEtc "
        StrSql3 = "WHERE (GrpCd = 10) and (DtlKey >= 5) "
        StrSql4 = "ORDER BY DtlKey"
        StrSql = StrSql1 & StrSql2 & StrSql3 & StrSql4

        CmJ = New OleDb.OleDbCommand(StrSql, PubCnDatRo)
        DrJ = CmJ.ExecuteReader()
        Try
            While DrJ.Read
                Sqlerr = DrJ("DtlKey").ToString
                ' Key 12 holds an account-type flag: "1" becomes 当座 and any other value becomes
                ' 普通.
                If Sqlerr = "12" Then
                    If Trim(DrJ("Name1").ToString & Space(1)) = "1" Then
                        StrReadInfo(Int(Trim(DrJ("DtlKey").ToString & ""))) = "当座"
                    Else
                        StrReadInfo(Int(Trim(DrJ("DtlKey").ToString & ""))) = "普通"
                    End If
                ElseIf Int(Trim(DrJ("DtlKey").ToString & "")) <= 17 Then
                    StrReadInfo(Int(Trim(DrJ("DtlKey").ToString & ""))) = DrJ("Name1").ToString
                End If
            End While
        Catch ex As Exception
            Sqlerr = ex.Message.ToString & vbCrLf & "P_GetTransTblMfCarEtc"
            S_MsgBox(Sqlerr, "S", 1)
        End Try

        'レコードセットを閉じる
        DrJ.Close()
        CmJ.Dispose()

        '20061102 ADD START
        'テーブルをクローズ
        If BlnJetOpen Then
            S_JetMdbCloseDataMdbRO()
        End If
        '20061102 ADD START

L_EXT:
        StrTMP = ""
        ' Both branches append a tab, so the result ends with a tab after the last field as well.
        For Il = 0 To UBound(StrReadInfo)
            If Il = UBound(StrReadInfo) Then
                StrTMP = StrTMP & StrReadInfo(Il) & vbTab
            Else
                StrTMP = StrTMP & StrReadInfo(Il) & vbTab
            End If
        Next

        P_JishaJohoReadNewest = StrTMP

    End Function

    ''' <summary>
    ''' Builds 17 tab-terminated fields. Fields 0–4 come from the globals, followed by group 10 keys
    ''' in the order 5, 6, 7, 8, 10, 11, 13, 14, 15, then the account type from key 12, then key 9,
    ''' then key 16. This is the layout of P_JishaJohoReadOld, built from a single query instead of
    ''' one lookup per key.
    ''' </summary>
    Public Function P_JishaJohoRead() As String

        Dim CmJ As OleDb.OleDbCommand
        Dim DrJ As OleDb.OleDbDataReader
        Dim Il As Integer
        Dim StrReadInfo(16) As String
        Dim StrTMP As String = Space(1)
        Dim StrSql1 As String '文字列操作用
        Dim StrSql2 As String
        Dim StrSql3 As String
        Dim StrSql4 As String
        Dim StrSql As String '実行SQL
        Dim Sqlerr As String
        Dim StrCondition As String '条件
        Dim BlnJetOpen As Boolean

        For Il = 1 To 16
            StrReadInfo(Il) = ""
        Next
        StrReadInfo(0) = PubStr_UserName1
        StrReadInfo(1) = PubStr_UserName2
        StrReadInfo(2) = PubStr_PostNo
        StrReadInfo(3) = PubStr_Pref
        StrReadInfo(4) = PubStr_City

        '20061102 ADD START
        'テーブルをオープン
        BlnJetOpen = False
        If Not PubBlnOpenModeDataRo Then
            If Not P_JetMdbOpenDataMDBRO() Then
                S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                GoTo L_EXT
            Else
                BlnJetOpen = True
            End If
        End If
        '20061102 ADD END

        StrSql1 = "SELECT TblMfCarEtc.* "
        StrSql2 = "FROM TblMfCarEtc "
        StrSql3 = "WHERE (GrpCd = 10) and (DtlKey >= 5) "
        StrSql4 = "ORDER BY DtlKey"
        StrSql = StrSql1 & StrSql2 & StrSql3 & StrSql4

        CmJ = New OleDb.OleDbCommand(StrSql, PubCnDatRo)
        DrJ = CmJ.ExecuteReader()
        Try
            While DrJ.Read
                Sqlerr = DrJ("DtlKey").ToString
                ' Rows are placed by key value rather than by arrival order. Keys 12 and 9 go to
                ' positions 14 and 15, after key 15 and ahead of key 16.
                If Sqlerr = "5" Then
                    StrReadInfo(5) = DrJ("Name1").ToString
                ElseIf Sqlerr = "6" Then
                    StrReadInfo(6) = DrJ("Name1").ToString
                ElseIf Sqlerr = "7" Then
                    StrReadInfo(7) = DrJ("Name1").ToString
                ElseIf Sqlerr = "8" Then
                    StrReadInfo(8) = DrJ("Name1").ToString
                    StrTMP = StrTMP & vbTab & P_GetTransTblMfCarEtc(10, 8, 0)
                ElseIf Sqlerr = "10" Then
                    StrReadInfo(9) = DrJ("Name1").ToString
                ElseIf Sqlerr = "11" Then
                    StrReadInfo(10) = DrJ("Name1").ToString
                ElseIf Sqlerr = "13" Then
                    StrReadInfo(11) = DrJ("Name1").ToString
                ElseIf Sqlerr = "14" Then
                    StrReadInfo(12) = DrJ("Name1").ToString
                ElseIf Sqlerr = "15" Then
                    StrReadInfo(13) = DrJ("Name1").ToString
                ElseIf Sqlerr = "12" Then
                    ' A flag of "1" gives 当座; anything else, including an empty value, gives 普通.
                    If Trim(DrJ("Name1").ToString & Space(1)) = "1" Then
                        StrReadInfo(14) = "当座"
                    Else
                        StrReadInfo(14) = "普通"
                    End If
                ElseIf Sqlerr = "9" Then
                    StrReadInfo(15) = DrJ("Name1").ToString
                ElseIf Sqlerr = "16" Then
                    StrReadInfo(16) = DrJ("Name1").ToString
                End If
            End While
        Catch ex As Exception
            Sqlerr = ex.Message.ToString & vbCrLf & "P_GetTransTblMfCarEtc"
            S_MsgBox(Sqlerr, "S", 1)
        End Try

        'レコードセットを閉じる
        DrJ.Close()
        CmJ.Dispose()

        '20061102 ADD START
        'テーブルをクローズ
        If BlnJetOpen Then
            S_JetMdbCloseDataMdbRO()
        End If
        '20061102 ADD START

L_EXT:
        ' StrTMP is cleared here, so only StrReadInfo contributes to the returned string.
        StrTMP = ""
        For Il = 0 To UBound(StrReadInfo)
            If Il = UBound(StrReadInfo) Then
                StrTMP = StrTMP & StrReadInfo(Il) & vbTab
            Else
                StrTMP = StrTMP & StrReadInfo(Il) & vbTab
            End If
        Next

        P_JishaJohoRead = StrTMP

    End Function
    ''' <summary>
    ''' Produces the same 17-field layout as P_JishaJohoRead by calling P_GetTransTblMfCarEtc once
    ''' per key. Unlike the two query-based versions, the last field has no trailing tab.
    ''' </summary>
    Public Function P_JishaJohoReadOld() As String

        Dim Il As Integer
        Dim StrTMP As String
        Dim StrRtn As String = Space(1)

        '戻り値を初期化
        For Il = 1 To 16
            StrRtn = StrRtn & vbTab & Space(1)
        Next

        P_JishaJohoReadOld = StrRtn

        Dim StrSoeji As String

        StrRtn = PubStr_UserName1 & vbTab & PubStr_UserName2 & vbTab & PubStr_PostNo & vbTab & PubStr_Pref & vbTab & PubStr_City
        StrRtn = StrRtn & vbTab & P_GetTransTblMfCarEtc(10, 5, 0)
        StrRtn = StrRtn & vbTab & P_GetTransTblMfCarEtc(10, 6, 0)
        StrRtn = StrRtn & vbTab & P_GetTransTblMfCarEtc(10, 7, 0)
        StrRtn = StrRtn & vbTab & P_GetTransTblMfCarEtc(10, 8, 0)
        StrRtn = StrRtn & vbTab & P_GetTransTblMfCarEtc(10, 10, 0)
        StrRtn = StrRtn & vbTab & P_GetTransTblMfCarEtc(10, 11, 0)
        StrRtn = StrRtn & vbTab & P_GetTransTblMfCarEtc(10, 13, 0)
        StrRtn = StrRtn & vbTab & P_GetTransTblMfCarEtc(10, 14, 0)
        StrRtn = StrRtn & vbTab & P_GetTransTblMfCarEtc(10, 15, 0)

        StrSoeji = P_GetTransTblMfCarEtc(10, 12, 0)
        ' Here the account type is derived from key 12, and key 9 is output as the next field.
        If Trim(StrSoeji & Space(1)) = "1" Then
            StrRtn = StrRtn & vbTab & "当座"
        Else
            StrRtn = StrRtn & vbTab & "普通"
        End If
        StrRtn = StrRtn & vbTab & P_GetTransTblMfCarEtc(10, 9, 0)
        StrRtn = StrRtn & vbTab & P_GetTransTblMfCarEtc(10, 16, 0)

        P_JishaJohoReadOld = StrRtn

    End Function
    ''' <summary>
    ''' Returns print settings for a paper type. The file, read as UTF-16 when present, overrides
    ''' the built-in defaults line by line, so file line n replaces StrMargin(n). Types 1–4 return
    ''' selected fields joined by tabs, types 10 and 11 return a single value, and any other type
    ''' returns "".
    ''' </summary>
    Public Function P_GetPrintMarginInfo(ByVal InIntPaperType As Integer) As String

        Dim StrRtn As String
        Dim Bln As Boolean
        Dim Il As Integer
        ' Index 0 is empty because the string starts with a comma, which lines index n up with
        ' file line n. Indexes 1–12 hold numeric margins, 13–27 mix texts and numbers, 28 defaults
        ' to "1" and 29 to "".
        Dim StrMargin() As String = ",5.0,5.0,0,0.0,5.0,0,10.0,15.0,0,10.0,15.0,0,※お見積書※,下記の通り御見積申し上げます。,1,25,1,あと,お返しは,1,◎お支払い不足金額は,◎お支払い超過金額は,1,1,1,1,1,1,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,".Split(",")
        Dim StrFolder As String
        Dim StrData As String
        Dim Rfile As System.IO.StreamReader

        'INIファイルがあるかを確認
        StrFolder = PubStrCurrentPath & "CarPrn05.dat"
        If Dir(StrFolder, FileAttribute.Normal) <> "" Then
            'I/Oエラーの可能性あり
            Try
                'ＩＮＩファイルを読み込む
                Rfile = New System.IO.StreamReader(StrFolder, System.Text.Encoding.GetEncoding("unicode"))
                Il = 0
                Bln = False
                ' The outer loop runs exactly once, because Bln is set only after the inner read
                ' loop has consumed the file.
                While Bln = False
                    While Rfile.Peek > -1
                        'データを読み込む
                        StrData = Rfile.ReadLine()
                        Il = Il + 1
                        If Il >= 1 And Il <= 12 Then
                            If IsNumeric(Trim(StrData & Space(1))) Then
                                StrMargin(Il) = StrData
                            Else
                                Select Case Il
                                    Case 1 : StrMargin(Il) = "10"
                                    Case 2 : StrMargin(Il) = "15"
                                    Case 4 : StrMargin(Il) = "5"
                                    Case 5 : StrMargin(Il) = "10"
                                    Case 7 : StrMargin(Il) = "10"
                                    Case 8 : StrMargin(Il) = "10"
                                    Case 10 : StrMargin(Il) = "10"
                                    Case 11 : StrMargin(Il) = "10"
                                    Case Else : StrMargin(Il) = "0"
                                End Select
                            End If
                        Else
                            ' Lines after 12 are stored exactly as read, including blank ones.
                            StrMargin(Il) = StrData
                        End If
                    End While
                    Bln = True
                End While
                'ファイルを閉じる
                Rfile.Close()
            Catch ex As Exception
                Dim msgerr As String = ex.Message.ToString & vbCrLf & "P_GetPrintMarginInfo1"
                S_MsgBox(msgerr, "S", 1)
            End Try
        End If

        'データを編集
        StrRtn = ""
        ' Example with no file present: type 2 returns fields 1, 2, 17, 18, 19, 23, 26 and 27,
        ' i.e. "5.0", "5.0", "1", "あと", "お返しは", "1", "1", "1", joined by tabs.
        Select Case InIntPaperType
            Case 1 : StrRtn = StrRtn & StrMargin(7) & vbTab & StrMargin(8) & vbTab & StrMargin(13) & vbTab & StrMargin(14) & vbTab & StrMargin(17) & vbTab & StrMargin(18) & vbTab & StrMargin(19) & vbTab & StrMargin(23) & vbTab & StrMargin(26) & vbTab & StrMargin(27)
            Case 2 : StrRtn = StrRtn & StrMargin(1) & vbTab & StrMargin(2) & vbTab & StrMargin(17) & vbTab & StrMargin(18) & vbTab & StrMargin(19) & vbTab & StrMargin(23) & vbTab & StrMargin(26) & vbTab & StrMargin(27)
            Case 3 : StrRtn = StrRtn & StrMargin(10) & vbTab & StrMargin(11) & vbTab & StrMargin(15) & vbTab & StrMargin(20) & vbTab & StrMargin(21) & vbTab & StrMargin(22) & vbTab & StrMargin(24) & vbTab & StrMargin(25)
            Case 4 : StrRtn = StrRtn & StrMargin(4) & vbTab & StrMargin(5) & vbTab & StrMargin(15) & vbTab & StrMargin(20) & vbTab & StrMargin(21) & vbTab & StrMargin(22) & vbTab & StrMargin(24)
            Case 10
                StrRtn = ""
                ' Value 28 is used only if it is numeric; otherwise P_TransGetDefaultFile(1)
                ' supplies the result.
                If UBound(StrMargin) >= 28 Then
                    If IsNumeric(Trim(StrMargin(28) & Space(1))) Then
                        StrRtn = StrMargin(28)
                    End If
                End If
                If StrRtn = "" Then StrRtn = P_TransGetDefaultFile(1)
            Case 11
                StrRtn = ""
                If UBound(StrMargin) >= 29 Then
                    If IsNumeric(Trim(StrMargin(29) & Space(1))) Then
                        StrRtn = StrMargin(29)
                    End If
                End If
                If StrRtn = "" Then StrRtn = "1"
        End Select


        P_GetPrintMarginInfo = StrRtn
    End Function

    '名称変換
    Public Function P_GetTransCommon(ByVal InStrGrpCd As String, ByVal InStrDtlCd As String, ByVal InIntOutField As Integer) As String
        ' Looks up one TblMfCommon row by GRP_CD and DTL_CD and returns the column chosen by
        ' InIntOutField: 0 DTL_NM, 1 DTL_KN, 2 SORT_ID, 3–5 TxtYobi1–3, and 6–8 DblYobi1–3. A
        ' missing row returns the default, which is "" for text modes and "0" for the others.
        Dim CmJ As OleDb.OleDbCommand
        Dim DrJ As OleDb.OleDbDataReader
        Dim StrSql1 As String '文字列操作用
        Dim StrSql2 As String
        Dim StrSql3 As String
        Dim StrSql As String '実行SQL
        Dim StrCondition As String '条件
        Dim BlnJetOpen As Boolean
        Dim LongDtl As Long
        Dim StrRtn As String

        If InIntOutField = 0 Or InIntOutField = 1 Or InIntOutField = 3 Or InIntOutField = 4 Or InIntOutField = 5 Then
            StrRtn = ""
        Else
            StrRtn = "0"
        End If

        ' VB's And binds tighter than Or, so this matches group 10000 or group 10001 with detail
        ' 0. For those cases the default becomes "0\t0\t0".
        If InStrGrpCd = "10000" And InStrDtlCd = "0" Or InStrGrpCd = "10001" And InStrDtlCd = "0" Then
            StrRtn = "0" & vbTab & "0" & vbTab & "0"
        End If

        ' Non-numeric codes return the default without touching the database.
        If Not IsNumeric(Trim(InStrGrpCd & Space(1))) Or Not IsNumeric(Trim(InStrDtlCd & Space(1))) Then
            GoTo L_EXT
        End If

        'テーブルをオープン
        BlnJetOpen = False
        If Not PubBlnOpenModeDataRo Then
            If Not P_JetMdbOpenDataMDBRO() Then
                S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                GoTo L_EXT
            Else
                BlnJetOpen = True
            End If
        End If

        If InStrGrpCd = "10000" And InStrDtlCd = "0" Or InStrGrpCd = "10001" And InStrDtlCd = "0" Then
            ' Mode 99 finds the highest DTL_CD in the group through P_GetMaxValue and returns
            ' "code\tDTL_NM\tDTL_KN" for that row. For example, if the highest code is 7 the
            ' result is "7\tname\tkana". A maximum of 0 keeps the "0\t0\t0" default.
            InIntOutField = 99
            StrCondition = "WHERE (GRP_CD =" & Int(InStrGrpCd) & ") "
            LongDtl = P_GetMaxValue("TblMfCommon", "DTL_CD", StrCondition)
            If LongDtl = 0 Then
                GoTo L_EXT
            End If
            InStrDtlCd = LongDtl.ToString
        End If

        StrSql1 = "SELECT TblMfCommon.* "
        StrSql2 = "FROM TblMfCommon "
        StrSql3 = "WHERE GRP_CD = " & Int(InStrGrpCd) & " AND " & "DTL_CD = " & Int(InStrDtlCd) & " "
        StrSql = StrSql1 & StrSql2 & StrSql3
        '実行SQL作成
        CmJ = New OleDb.OleDbCommand(StrSql, PubCnDatRo)
        DrJ = CmJ.ExecuteReader()  '検索実行

        '取得処理
        Try
            ' Only the first matching row is read, and HasRows covers an empty result.
            DrJ.Read()
            If DrJ.HasRows Then
                Select Case InIntOutField
                    Case 0
                        StrRtn = DrJ.Item("DTL_NM").ToString & ""
                    Case 1
                        StrRtn = DrJ.Item("DTL_KN").ToString & ""
                    Case 2
                        ' Numeric modes return "0" when the stored value is empty or non-numeric.
                        ' A mode outside 0–8 and 99 keeps its default.
                        If IsNumeric(DrJ.Item("SORT_ID").ToString) Then
                            StrRtn = DrJ.Item("SORT_ID").ToString
                        Else
                            StrRtn = "0"
                        End If
                    Case 3
                        StrRtn = DrJ.Item("TxtYobi1").ToString & ""
                    Case 4
                        StrRtn = DrJ.Item("TxtYobi2").ToString & ""
                    Case 5
                        StrRtn = DrJ.Item("TxtYobi3").ToString & ""
                    Case 6
                        If IsNumeric(DrJ.Item("DblYobi1").ToString) Then
                            StrRtn = (DrJ.Item("DblYobi1").ToString)
                        Else
                            StrRtn = "0"
                        End If
                    Case 7
                        If IsNumeric(DrJ.Item("DblYobi2").ToString) Then
                            StrRtn = (DrJ.Item("DblYobi2").ToString)
                        Else
                            StrRtn = "0"
                        End If
                    Case 8
                        If IsNumeric(DrJ.Item("DblYobi3").ToString) Then
                            StrRtn = (DrJ.Item("DblYobi3").ToString)
                        Else
                            StrRtn = "0"
                        End If
                    Case 99
                        StrRtn = InStrDtlCd & vbTab & DrJ.Item("DTL_NM").ToString & vbTab & DrJ.Item("DTL_KN").ToString
                End Select
            End If
        Catch ex As Exception
            Dim msgerr As String = ex.Message.ToString & vbCrLf & "P_GetTransCommon"
            S_MsgBox(msgerr, "S", 1)
        End Try

        'レコードセットを閉じる
        DrJ.Close()
        CmJ.Dispose()

        If BlnJetOpen Then
            S_JetMdbCloseDataMdbRO()
        End If
L_EXT:
        '戻り値を設定
        P_GetTransCommon = StrRtn
    End Function
    '取引区分名称変換
    Public Function P_GetTransCommonKbnTraide(ByVal InStrDtlCd As String, ByVal InIntOutField As Integer) As String
        ' Group 15 lookup; the detail code and output mode are passed through unchanged.
        P_GetTransCommonKbnTraide = P_GetTransCommon("15", InStrDtlCd, InIntOutField)
    End Function
    '取引区分名称変換
    Public Function P_GetTransCommonKbnCustomer(ByVal InStrDtlCd As String, ByVal InIntOutField As Integer) As String
        ' Group 16 lookup with the same pass-through.
        P_GetTransCommonKbnCustomer = P_GetTransCommon("16", InStrDtlCd, InIntOutField)
    End Function
    '請求区分名称変換
    Public Function P_GetTransCommonBillKubun(ByVal InStrDtlCd As String, ByVal InIntOutField As Integer) As String
        ' Group 12 lookup with the same pass-through.
        P_GetTransCommonBillKubun = P_GetTransCommon("12", InStrDtlCd, InIntOutField)
    End Function
    '連絡帳ラベルバージョンアップのための変数切出し・戻し
    Public Function P_GetTransCommonCustLabel(ByRef OutStrChkEtcFlg() As String, _
        ByRef OutStrlbltxtDate() As String, ByRef OutStrlblDateStaEnd() As String) As Boolean
        ' Fills three arrays with DTL_NM from TblMfCommon groups 100, 101 and 102, covering
        ' details 1–10, 1–5 and 1–8. Index 0 of each array is never filled, so it stays Nothing.
        ' The function returns False only when the database cannot be opened, and by then the
        ' arrays have already been resized with Nothing elements.
        Dim Il As Integer
        Dim Bln As Boolean
        P_GetTransCommonCustLabel = False

        ReDim OutStrChkEtcFlg(10)
        ReDim OutStrlbltxtDate(5)
        ReDim OutStrlblDateStaEnd(8)

        'テーブルをオープン
        Bln = False
        ' The connection is opened once around all the P_GetTransCommon calls and is closed only
        ' if this call opened it.
        If Not PubBlnOpenModeDataRo Then
            If Not P_JetMdbOpenDataMDBRO() Then
                S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                Exit Function
            Else
                Bln = True
            End If
        End If

        'チェックフラグ
        For Il = 1 To UBound(OutStrChkEtcFlg)
            ' The integer arguments convert implicitly to the String parameters. A detail with no
            ' row yields "".
            OutStrChkEtcFlg(Il) = P_GetTransCommon(100, Il, 0)
        Next

        'テキスト日付
        For Il = 1 To UBound(OutStrlbltxtDate)
            OutStrlbltxtDate(Il) = P_GetTransCommon(101, Il, 0)
        Next

        '日付終立
        For Il = 1 To UBound(OutStrlblDateStaEnd)
            OutStrlblDateStaEnd(Il) = P_GetTransCommon(102, Il, 0)
        Next

        'テーブルをクローズ
        If Bln Then
            S_JetMdbCloseDataMdbRO()
        End If

        P_GetTransCommonCustLabel = True
    End Function



End Module
