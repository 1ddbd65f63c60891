' Looks up single values in several Jet databases over OleDb: a customer car key by serial, a
' billing result reached through a chain of linked billing codes, branch names, car name and car
' kind keys, and the version text of the main, temporary, PRT and Z databases. Each function
' checks the shared open flag for the connection it needs and opens that connection only if the
' flag is False. It remembers whether it did so and closes the connection at the end only in that
' case, so a connection the caller already holds stays open. Each lookup builds one SELECT from
' string pieces and reads only its first row. Failures end in an S_MsgBox message, a Debug.Print
' line or silence, and the function returns the value it set at the start.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb

Partial Module MjComTranslator
#Region "変換関数群 PART8　44-51"
    '変換関数群 PART8　2005/11/04
    '44-顧客車両番号の取得
    Public Function P_GetTransCustomerCarFrmShadaiBango(ByVal InStrSahdaiBango As String, ByRef OutIntCnt As Integer) As Integer
        Dim BlnOpenMdbFlg As Boolean
        Dim CmdDat As OleDb.OleDbCommand
        Dim DatReader As OleDb.OleDbDataReader
        ' Returns -1 when the serial is blank, the open fails or no undeleted row matches.
        ' OutIntCnt is reset before anything else, so a caller does not keep a count from an
        ' earlier call.
        P_GetTransCustomerCarFrmShadaiBango = -1
        OutIntCnt = 0
        ' Concatenating "" turns Nothing into an empty string, so a Nothing or all-space serial
        ' returns -1 before any connection is opened.
        If Trim(InStrSahdaiBango & "") = "" Then Exit Function
        ' BlnOpenMdbFlg records whether this call opened the shared read-only connection, so only
        ' then is it closed at the end.
        BlnOpenMdbFlg = False
        If PubBlnOpenModeDataRo = False Then
            If P_JetMdbOpenDataMDBRO(True) = False Then
                Call S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                Exit Function
            End If
            BlnOpenMdbFlg = True
        End If
        Dim Selstr As String
        Dim FromStr As String
        Dim WhereStr As String
        Dim OrderStr As String
        Dim stF As String
        Selstr = "SELECT TblMfCustomerCarNew" & ".* "
        FromStr = "FROM TblMfCustomerCarNew "
        WhereStr = "WHERE ("
        ' The serial is trimmed and each single quote is doubled so it fits inside the SQL string
        ' literal. Only rows with DeleteFlg '0' can match.
        WhereStr = WhereStr & "(TblMfCustomerCarNew.ShadaiBango='" & Replace(Trim(InStrSahdaiBango & ""), "'", "''") & "') AND "
        WhereStr = WhereStr & "(TblMfCustomerCarNew.DeleteFlg='0')"
        WhereStr = WhereStr & ") "
        ' Ordering by CustCarIdKey makes the first row the one with the lowest key when several
        ' live cars share a serial, e.g. keys 12 and 40 give 12.
        OrderStr = "Order by TblMfCustomerCarNew.CustCarIdKey "
        stF = Selstr & FromStr & WhereStr & OrderStr
        CmdDat = New OleDb.OleDbCommand(stF, PubCnDatRo)
        DatReader = CmdDat.ExecuteReader()
        Try
            Call DatReader.Read()
            If DatReader.HasRows Then
                ' The key text is converted to a number and Int drops any fractional part before
                ' it becomes the Integer result.
                P_GetTransCustomerCarFrmShadaiBango = Int(Trim(DatReader("CustCarIdKey").ToString & ""))
                ' The same WHERE text is handed to P_GetRecCountRO for OutIntCnt, so the count is
                ' taken under the same conditions as the row just read.
                OutIntCnt = P_GetRecCountRO("TblMfCustomerCarNew", WhereStr)
            End If
        Catch ex As Exception
            ' A read error shows its message with the function name appended. The reader and
            ' command are still closed after it, and the result keeps whatever was set before the
            ' error.
            Call S_MsgBox(ex.Message.ToString & vbCrLf & "P_GetTransCustomerCarFrmShadaiBango", "S", 1)
        End Try
        Call DatReader.Close()
        Call CmdDat.Dispose()
        If BlnOpenMdbFlg = True Then Call S_JetMdbCloseDataMdbRO()
    End Function
    '46-顧客請求先コードの有無を取得
    Public Function P_GetTransCustomerBillKubun(ByVal InStrIndex As String, ByVal InBlnAlarmMsgMode As Boolean, ByRef strOutBilingCd As String) As String
        ' intRTN ends as 0, 1 or 2 taken straight from a lookup, or as 4, 5 or 6 for the
        ' inconsistent chains reported below. It starts at 0, which is also the result when the
        ' first lookup is empty, has fewer than two fields or has an unknown category.
        Dim intRTN As Integer = Val("0")
        Dim FieldValue As String
        Dim StrChkCode As String
        Dim SplitStr() As String
        Dim IntWHForCnt As Integer
        Dim BlnWHExit As Boolean
        Dim srtWarningMsg As String
        ' strOutBilingCd stays "0" unless a chain started by category 3 ends on a code with
        ' category 1 or 2. An answer found on the first lookup leaves it at "0".
        strOutBilingCd = "0"
        FieldValue = InStrIndex
        StrChkCode = FieldValue
        BlnWHExit = False
        IntWHForCnt = 0
        ' Walks from the given code through linked billing codes. Each P_GetTransCustomer result
        ' is tab-separated text: field one is the category, and field two is the code to follow
        ' when the category is 3. IntWHForCnt counts the hops taken so far.
        Do Until BlnWHExit = True
            FieldValue = P_GetTransCustomer(StrChkCode, 4)
            ' Appending a space before Trim keeps a Nothing result from failing. An empty result
            ' on the first lookup ends with 0, but after at least one hop it gives 6.
            If Trim(FieldValue & Space(1)) = "" Then
                If IntWHForCnt = 0 Then
                    BlnWHExit = True
                Else
                    intRTN = Val("6")
                    BlnWHExit = True
                End If
            Else
                SplitStr = FieldValue.Split(vbTab)
                If UBound(SplitStr) >= 1 Then
                    If IntWHForCnt = 0 Then
                        ' On the first lookup, categories 0 to 2 are the answer itself. Category 3
                        ' moves the walk to the code in field two, which must be numeric or the
                        ' result is 6.
                        If SplitStr(0) = "0" Or SplitStr(0) = "1" Or SplitStr(0) = "2" Then
                            intRTN = Val(SplitStr(0))
                            BlnWHExit = True
                        ElseIf SplitStr(0) = "3" Then
                            If IsNumeric(Trim(SplitStr(1) & Space(1))) = False Then
                                intRTN = Val("6")
                                BlnWHExit = True
                            Else
                                StrChkCode = Trim(SplitStr(1) & Space(1))
                                IntWHForCnt = IntWHForCnt + 1
                            End If
                        Else
                            BlnWHExit = True
                        End If
                    Else
                        ' After a hop, the category of the code reached decides the result: 0
                        ' gives 4; 1 or 2 is returned together with the code reached; 3 hops
                        ' again.
                        Select Case SplitStr(0)
                            Case "0"
                                intRTN = Val("4")
                                BlnWHExit = True
                            ' Example: code 100 returns "3<tab>120", so the walk moves to 120 with
                            ' IntWHForCnt 1. If 120 then returns "2<tab>...", the function returns
                            ' 2 and strOutBilingCd becomes "120".
                            Case "1", "2"
                                intRTN = Val(SplitStr(0))
                                strOutBilingCd = StrChkCode
                                BlnWHExit = True
                            Case "3"
                                If IsNumeric(Trim(SplitStr(1) & Space(1))) = False Then
                                    intRTN = Val("6")
                                    BlnWHExit = True
                                Else
                                    StrChkCode = Trim(SplitStr(1) & Space(1))
                                    IntWHForCnt = IntWHForCnt + 1
                                    ' The counter passes 10 only after eleven hops in a row that
                                    ' each land on category 3, e.g. codes that point at one
                                    ' another. That case ends with 5.
                                    If IntWHForCnt > 10 Then
                                        intRTN = Val("5")
                                        BlnWHExit = True
                                    End If
                                End If
                        End Select
                    End If
                Else
                    ' A result with fewer than two fields is handled like an empty one: 0 on the
                    ' first lookup, 6 after a hop.
                    If IntWHForCnt = 0 Then
                        BlnWHExit = True
                    Else
                        intRTN = Val("6")
                        BlnWHExit = True
                    End If
                End If
            End If
        Loop
        ' With InBlnAlarmMsgMode True, results 4, 5 and 6 each show their own explanation, and 0,
        ' 1 and 2 show nothing. The code is returned the same way in either mode.
        If InBlnAlarmMsgMode = True Then
            srtWarningMsg = ""
            Select Case intRTN
                Case Val("4")
                    srtWarningMsg = "このデータのお客様に設定された請求区分、請求先コードに" & vbCrLf & _
                                    "整合性がありません。" & vbCrLf & _
                                    "例）請求区分が「請求先マスタに従う」で請求先コードの請求区分が不正である" & vbCrLf & _
                                    "　　事が考えられます。" & vbCrLf & _
                                    "顧客マスタメンテで この顧客データの請求区分、請求先コード並びに" & vbCrLf & _
                                    "請求先コードの顧客データの請求区分を再確認して下さい。"
                    Call S_MsgBox(srtWarningMsg, "S", 1)
                Case Val("5")
                    srtWarningMsg = "このデータのお客様に設定された請求区分、請求先コードに" & vbCrLf & _
                                    "整合性がありません。" & vbCrLf & _
                                    "例）請求区分が「請求先マスタに従う」で" & vbCrLf & _
                                    "　　請求先コードの顧客データの請求区分が「請求先マスタに従う」になっている" & vbCrLf & _
                                    "　　事が考えられます。" & vbCrLf & _
                                    "顧客マスタメンテで この顧客データの請求区分、請求先コード並びに" & vbCrLf & _
                                    "請求先コードの顧客データの請求区分を再確認して下さい。"
                    Call S_MsgBox(srtWarningMsg, "S", 1)
                Case Val("6")
                    srtWarningMsg = "このデータのお客様に設定された請求区分、請求先コードに" & vbCrLf & _
                                    "整合性がありません。" & vbCrLf & _
                                    "例）請求区分が「請求先マスタに従う」で請求先コードが未設定または削除データである" & vbCrLf & _
                                    "　　事が考えられます。" & vbCrLf & _
                                    "顧客マスタメンテで この顧客データの請求区分、請求先コード並びに" & vbCrLf & _
                                    "請求先コードの顧客データの請求区分を再確認して下さい。"
                    Call S_MsgBox(srtWarningMsg, "S", 1)
            End Select
        End If
        ' The Integer code goes out through the String return type as its text form, e.g. "5".
        P_GetTransCustomerBillKubun = intRTN
    End Function
    '47-事業所コードの取得
    Public Function P_GetTransTblMfBlanch(ByVal InIntIndex As Integer, ByVal InIntOutField As Integer) As String
        ' Returns an empty string when the open fails, no row has this branch number, or
        ' InIntOutField is not 0, 1 or 2. Those values choose BlanchName, BlanchNameS and
        ' BlanchNameKana.
        P_GetTransTblMfBlanch = ""
        If IsNumeric(Trim(InIntIndex & Space(1))) = False Then Exit Function
        Dim BlnOpenMdbFlg As Boolean = False
        If PubBlnOpenModeDataRo = False Then
            If P_JetMdbOpenDataMDBRO(True) = False Then
                Call S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                Exit Function
            End If
            BlnOpenMdbFlg = True
        End If
        Dim Selstr As String
        Dim FromStr As String
        Dim WhereStr As String
        Dim stF As String
        Selstr = "SELECT TblMfBlanch" & ".* "
        FromStr = "FROM TblMfBlanch "
        ' BlanchNo is compared as a number, so the integer goes into the SQL without quotes.
        WhereStr = "WHERE BlanchNo = " & InIntIndex & " "
        stF = Selstr & FromStr & WhereStr

        Dim CmdDat As OleDbCommand = New OleDbCommand(stF, PubCnDatRo)
        Dim DatReader As OleDbDataReader = CmdDat.ExecuteReader()
        Try
            DatReader.Read()
            If DatReader.HasRows = True Then
                Select Case InIntOutField
                    Case Is = 0
                        P_GetTransTblMfBlanch = DatReader("BlanchName").ToString
                    Case Is = 1
                        P_GetTransTblMfBlanch = DatReader("BlanchNameS").ToString
                    Case Is = 2
                        P_GetTransTblMfBlanch = DatReader("BlanchNameKana").ToString
                End Select
            End If
        Catch ex As Exception
            Call S_MsgBox(ex.Message.ToString & vbCrLf & "P_GetTransTblMfBlanch", "S", 1)
        End Try
        Call DatReader.Close()
        Call CmdDat.Dispose()
        If BlnOpenMdbFlg = True Then Call S_JetMdbCloseDataMdbRO()
    End Function
    '48-データベースバージョン情報の取得
    Public Function P_GetTransDataBaseVersion(ByVal IniBlnAlarm As Boolean) As String
        ' The preset text is the result whenever the open fails, the a_Version check reports
        ' False, no IdKey 1 row exists or the read throws.
        P_GetTransDataBaseVersion = "2011/01/05"
        Dim BlnOpenMode As Boolean
        Dim BlnOpenMdbFlg As Boolean = False
        ' An open writable data connection takes precedence, else the read-only one is used. The
        ' read-only connection is opened here only when neither connection is open, and only then
        ' is it closed at the end.
        If PubBlnOpenModeData = True Then
            BlnOpenMode = False
        ElseIf PubBlnOpenModeDataRo = False Then
            ' IniBlnAlarm also gates the message here, so with False a failed open returns the
            ' preset text with no message from this function.
            If P_JetMdbOpenDataMDBRO(IniBlnAlarm) = False Then
                If IniBlnAlarm = True Then
                    Call S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                End If
                Exit Function
            Else
                BlnOpenMode = True
                BlnOpenMdbFlg = True
            End If
        Else
            BlnOpenMode = True
        End If

        If P_CheckTableUmu("a_Version") = False Then
            ' The read-only connection opened above is closed on this way out too (it stayed open, and the later
            ' reads then took the closed data connection and gave the preset value).
            If BlnOpenMdbFlg = True Then Call S_JetMdbCloseDataMdbRO()
            Exit Function
        End If

        Dim stF As String
        Dim Selstr As String
        Dim FromStr As String
        Dim WhereStr As String
        Selstr = "SELECT a_Version" & ".* "
        FromStr = "FROM a_Version "
        ' Only the row with IdKey 1 is read, and its UpdateDate, trimmed, becomes the version
        ' text.
        WhereStr = "WHERE IdKey = 1 "

        stF = Selstr & FromStr & WhereStr
        Try
            Dim CmdDat As OleDb.OleDbCommand
            Dim DatReader As OleDb.OleDbDataReader
            ' BlnOpenMode selects the connection chosen above: True reads through PubCnDatRo,
            ' False through the writable PubCnDat. The two branches differ only in that
            ' connection.
            If BlnOpenMode = True Then
                CmdDat = New OleDb.OleDbCommand(stF, PubCnDatRo)
                DatReader = CmdDat.ExecuteReader()
                Call DatReader.Read()
                If DatReader.HasRows = True Then
                    P_GetTransDataBaseVersion = Trim(DatReader("UpdateDate").ToString & Space(1))
                End If
                Call DatReader.Close()
                Call CmdDat.Dispose()
            Else
                CmdDat = New OleDb.OleDbCommand(stF, PubCnDat)
                DatReader = CmdDat.ExecuteReader()
                Call DatReader.Read()
                If DatReader.HasRows = True Then
                    P_GetTransDataBaseVersion = Trim(DatReader("UpdateDate").ToString & Space(1))
                End If
                Call DatReader.Close()
                Call CmdDat.Dispose()
            End If
        Catch ex As Exception
            ' Errors are only written to the debug output, which leaves the preset text as the
            ' result.
            Debug.Print(ex.Message.ToString & " P_GetTransDataBaseVersion")
        End Try
        If BlnOpenMdbFlg = True Then Call S_JetMdbCloseDataMdbRO()
    End Function
    '49-テンポラリ-ファイルバージョン情報の取得
    '49-1-テンポラリ-ファイル１バージョン情報の取得
    Public Function P_GetTransTmpDataBaseVersion1() As String
        ' Reads the version text of the first temporary database. A failed open shows a message
        ' and returns the preset text.
        P_GetTransTmpDataBaseVersion1 = "2011/01/05"
        Dim BlnOpenMdbFlg As Boolean = False
        If PubBlnOpenModeTemp1 = False Then
            If P_JetMdbOpenTempMdb1() = False Then
                Call S_MsgBox("TEMP1データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                Exit Function
            End If
            BlnOpenMdbFlg = True
        End If
        Dim Selstr As String
        Dim FromStr As String
        Dim WhereStr As String
        Dim stF As String
        Selstr = "SELECT * "
        ' The brackets keep the tilde in the table name from breaking the SQL. With no WHERE
        ' clause, the first row the provider returns supplies VersionInfo.
        FromStr = "FROM [~VersionInfo] "
        WhereStr = ""
        stF = Selstr & FromStr & WhereStr
        Try
            Dim CmdDat As New OleDb.OleDbCommand(stF, PubCnectTemp1)
            Dim DatReader As OleDb.OleDbDataReader = CmdDat.ExecuteReader()
            Call DatReader.Read()
            If DatReader.HasRows = True Then
                P_GetTransTmpDataBaseVersion1 = Trim(DatReader("VersionInfo").ToString & Space(1))
            End If
            Call DatReader.Close()
            Call CmdDat.Dispose()
        Catch ex As Exception
        End Try
        ' Any read error is dropped without a message, so the preset text stands. The temp
        ' connection is closed only if this call opened it.
        If BlnOpenMdbFlg = True Then Call S_JetMdbCloseTempMdb1()
    End Function
    '49-2-テンポラリ-ファイル2バージョン情報の取得
    Public Function P_GetTransTmpDataBaseVersion2() As String
        ' Does the same read as for the first temporary database, but through PubCnectTemp2. A
        ' failed open here returns the preset text with no message.
        P_GetTransTmpDataBaseVersion2 = "2011/01/05"
        Dim BlnOpenMdbFlg As Boolean = False
        If PubBlnOpenModeTemp2 = False Then
            If P_JetMdbOpenTempMdb2() = False Then Exit Function
            BlnOpenMdbFlg = True
        End If
        Dim stF As String
        Dim Selstr As String
        Dim FromStr As String
        Dim WhereStr As String
        Selstr = "SELECT * "
        FromStr = "FROM [~VersionInfo] "
        WhereStr = ""
        stF = Selstr & FromStr & WhereStr

        Try
            Dim CmdDat As New OleDb.OleDbCommand(stF, PubCnectTemp2)
            Dim DatReader As OleDb.OleDbDataReader = CmdDat.ExecuteReader()
            Call DatReader.Read()
            If DatReader.HasRows = True Then
                P_GetTransTmpDataBaseVersion2 = Trim(DatReader("VersionInfo").ToString & Space(1))
            End If
            Call DatReader.Close()
            Call CmdDat.Dispose()
        Catch ex As Exception
        End Try
        If BlnOpenMdbFlg = True Then Call S_JetMdbCloseTempMdb2()
    End Function
    '49-3-テンポラリ-ファイル3バージョン情報の取得
    Public Function P_GetTransTmpDataBaseVersion3() As String
        ' Does the same read as for the first temporary database, but through PubCnectTemp3. A
        ' failed open here also returns the preset text silently.
        P_GetTransTmpDataBaseVersion3 = "2011/01/05"
        Dim BlnOpenMdbFlg As Boolean = False
        If PubBlnOpenModeTemp3 = False Then
            If P_JetMdbOpenTempMdb3() = False Then Exit Function
            BlnOpenMdbFlg = True
        End If
        Dim stF As String
        Dim Selstr As String
        Dim FromStr As String
        Dim WhereStr As String
        Selstr = "SELECT * "
        FromStr = "FROM [~VersionInfo] "
        WhereStr = ""
        stF = Selstr & FromStr & WhereStr

        Try
            Dim CmdDat As New OleDb.OleDbCommand(stF, PubCnectTemp3)
            Dim DatReader As OleDb.OleDbDataReader = CmdDat.ExecuteReader()
            Call DatReader.Read()
            If DatReader.HasRows = True Then
                P_GetTransTmpDataBaseVersion3 = Trim(DatReader("VersionInfo").ToString & Space(1))
            End If
            Call DatReader.Close()
            Call CmdDat.Dispose()
        Catch ex As Exception
        End Try
        If BlnOpenMdbFlg = True Then Call S_JetMdbCloseTempMdb3()
    End Function
    '50-PRT データベースバージョン情報の取得
    Public Function P_GetTransDataBaseVersionPRT(ByVal IniBlnAlarm As Boolean) As String
        ' Reads the version text through PubCnDatPrtData in the same way as the main database, but
        ' with its own open flag, table check and close call.
        P_GetTransDataBaseVersionPRT = "2011/08/25"
        Dim BlnOpenMdbFlg As Boolean = False
        If PubBlnOpenModeDataPrtData = False Then
            ' The flag is set before the open attempt. A failed open leaves the function at once,
            ' so the close at the end is not reached on that path.
            BlnOpenMdbFlg = True
            If P_JetMdbOpenDataMDBPrtData(IniBlnAlarm) = False Then
                If IniBlnAlarm = True Then
                    Call S_MsgBox("データベースオープンエラー P_GetTransDataBaseVersionPRT" & vbCrLf & ComMjVariable.PubStrTmpFullName1, "S", 1)
                End If
                Exit Function
            End If
        End If

        ' When P_PRT_CheckTableUmu reports False for a_Version, a connection opened here is closed
        ' before the preset text is returned.
        If P_PRT_CheckTableUmu("a_Version") = False Then
            If BlnOpenMdbFlg = True Then Call S_JetMdbCloseDataMdbPrtData()
            Exit Function
        End If

        Dim stF As String
        Dim Selstr As String
        Dim FromStr As String
        Dim WhereStr As String
        Selstr = "SELECT a_Version" & ".* "
        FromStr = "FROM a_Version "
        WhereStr = "WHERE IdKey = 1 "
        stF = Selstr & FromStr & WhereStr
        Dim CmdDat As OleDb.OleDbCommand
        Dim DatReader As OleDb.OleDbDataReader
        Try
            CmdDat = New OleDb.OleDbCommand(stF, PubCnDatPrtData)
            DatReader = CmdDat.ExecuteReader()
            Call DatReader.Read()
            If DatReader.HasRows = True Then
                P_GetTransDataBaseVersionPRT = Trim(DatReader("UpdateDate").ToString & Space(1))
            End If
            Call DatReader.Close()
            Call CmdDat.Dispose()
        Catch ex As Exception
            Debug.Print(ex.Message.ToString & " P_GetTransDataBaseVersion")
        End Try
        If BlnOpenMdbFlg = True Then Call S_JetMdbCloseDataMdbPrtData()
    End Function
    '50-Z データベースバージョン情報の取得
    Public Function P_GetTransDataBaseVersionZ(ByVal IniBlnAlarm As Boolean) As String
        ' Reads the version text through PubCnectZdata with the same IdKey 1 query, its own open
        ' flag and its own close call.
        P_GetTransDataBaseVersionZ = "2011/08/25"
        Dim BlnOpenMdbFlg As Boolean = False
        If PubBlnOpenModeZdata = False Then
            BlnOpenMdbFlg = True
            If P_JetMdbOpenZdata(IniBlnAlarm) = False Then
                If IniBlnAlarm = True Then
                    Call S_MsgBox("データベースオープンエラー P_GetTransDataBaseVersionPRT" & vbCrLf & ComMjVariable.PubStrTmpFullName1, "S", 1)
                End If
                Exit Function
            End If
        End If

        ' The schema restrictions are catalog, schema, table name and table type, so zero rows
        ' means PubCnectZdata lists no base table named a_Version.
        If PubCnectZdata.GetOleDbSchemaTable(OleDb.OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, "a_Version", "TABLE"}).Rows.Count = 0 Then
            If BlnOpenMdbFlg = True Then Call S_JetMdbCloseZdata()
            Exit Function
        End If

        Dim stF As String
        Dim Selstr As String
        Dim FromStr As String
        Dim WhereStr As String
        Selstr = "SELECT a_Version" & ".* "
        FromStr = "FROM a_Version "
        WhereStr = "WHERE IdKey = 1 "
        stF = Selstr & FromStr & WhereStr
        Dim CmdDat As OleDb.OleDbCommand
        Dim DatReader As OleDb.OleDbDataReader
        Try
            CmdDat = New OleDb.OleDbCommand(stF, PubCnectZdata)
            DatReader = CmdDat.ExecuteReader()
            Call DatReader.Read()
            If DatReader.HasRows = True Then
                P_GetTransDataBaseVersionZ = Trim(DatReader("UpdateDate").ToString & Space(1))
            End If
            Call DatReader.Close()
            Call CmdDat.Dispose()
        Catch ex As Exception
            Debug.Print(ex.Message.ToString & " P_GetTransDataBaseVersionZ")
        End Try
        If BlnOpenMdbFlg = True Then Call S_JetMdbCloseZdata()
    End Function
    '51-車種車名マスタの車種コードKeyの取得
    Public Function P_GetTransTblMfCarNameFrmName(ByVal InStrCarName As String, ByVal InIntDeleteFlgMode As Integer) As String
        ' Returns the CarNameKey for a car name, or an empty string for a blank name, a failed
        ' open or no match.
        P_GetTransTblMfCarNameFrmName = ""
        If Trim(InStrCarName & Space(1)) = "" Then Exit Function
        Dim BlnOpenMdbFlg As Boolean = False
        If PubBlnOpenModeDataRo = False Then
            If P_JetMdbOpenDataMDBRO(True) = False Then
                Call S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                Exit Function
            End If
            BlnOpenMdbFlg = True
        End If
        Dim Selstr As String
        Dim FromStr As String
        Dim WhereStr As String
        Dim stF As String
        Selstr = "SELECT TblMfCarName" & ".* "
        FromStr = "FROM TblMfCarName "
        ' The name is matched untrimmed with single quotes doubled. The blank check above trims
        ' only for its own test.
        WhereStr = "WHERE (CarName ='" & Replace(InStrCarName, "'", "''") & "') "
        ' InIntDeleteFlgMode 1 keeps only rows with DeleteFlg '0', and 2 only rows with '1'. Any
        ' other value, such as 0, applies no delete filter.
        Select Case InIntDeleteFlgMode
            Case 1
                WhereStr = WhereStr & "AND (DeleteFlg='0') "
            Case 2
                WhereStr = WhereStr & "AND (DeleteFlg='1') "
        End Select

        stF = Selstr & FromStr & WhereStr

        Dim CmdDat As OleDbCommand = New OleDbCommand(stF, PubCnDatRo)
        Dim DatReader As OleDbDataReader = CmdDat.ExecuteReader()
        Try
            ' There is no ORDER BY, so if several rows share the name, the first row the provider
            ' returns gives the key.
            DatReader.Read()
            If DatReader.HasRows = True Then
                P_GetTransTblMfCarNameFrmName = DatReader("CarNameKey").ToString
            End If
        Catch ex As Exception
            Call S_MsgBox(ex.Message.ToString & vbCrLf & "P_GetTransTblMfCarNameFrmName", "S", 1)
        End Try
        Call DatReader.Close()
        Call CmdDat.Dispose()
        If BlnOpenMdbFlg = True Then Call S_JetMdbCloseDataMdbRO()
    End Function
    '51-車種車名マスタの車種名Keyの取得
    Public Function P_GetTransTblMfCarKindFrmName(ByVal InStrCarName As String, _
                                    ByVal InStrCarKind As String, _
                                    ByVal InIntDeleteFlgMode As Integer) As String
        ' Returns the KindOfCarKey for a name and kind pair, or an empty string. Only the name is
        ' checked for blank; a Nothing kind becomes an empty string through & "".
        P_GetTransTblMfCarKindFrmName = ""
        If Trim(InStrCarName & Space(1)) = "" Then Exit Function
        Dim BlnOpenMdbFlg As Boolean = False
        If PubBlnOpenModeDataRo = False Then
            If P_JetMdbOpenDataMDBRO(True) = False Then
                Call S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                Exit Function
            End If
            BlnOpenMdbFlg = True
        End If
        Dim Selstr As String
        Dim FromStr As String
        Dim WhereStr As String
        Dim stF As String
        Selstr = "SELECT TblMfCarKind" & ".* "
        FromStr = "FROM TblMfCarKind "
        WhereStr = "WHERE "
        WhereStr = WhereStr & "(CarName ='" & Replace(InStrCarName, "'", "''") & "') "
        WhereStr = WhereStr & "AND (KindOfCar = '" & Replace(InStrCarKind & "", "'", "''") & "') "
        ' The fixed KatashikiNo and RuibetsuNo values limit the match to rows with exactly those
        ' codes, so rows with other codes for the same name and kind are not returned.
        WhereStr = WhereStr & "AND (KatashikiNo ='000000') "
        WhereStr = WhereStr & "AND (RuibetsuNo ='999999') "
        ' The delete filter works as in P_GetTransTblMfCarNameFrmName: 1 keeps only '0', 2 keeps
        ' only '1', and any other value keeps all rows.
        Select Case InIntDeleteFlgMode
            Case 1
                WhereStr = WhereStr & "AND (DeleteFlg='0') "
            Case 2
                WhereStr = WhereStr & "AND (DeleteFlg='1') "
        End Select

        stF = Selstr & FromStr & WhereStr

        Dim CmdDat As OleDbCommand = New OleDbCommand(stF, PubCnDatRo)
        Dim DatReader As OleDbDataReader = CmdDat.ExecuteReader()
        Try
            DatReader.Read()
            If DatReader.HasRows = True Then
                P_GetTransTblMfCarKindFrmName = DatReader("KindOfCarKey").ToString
            End If
        Catch ex As Exception
            Call S_MsgBox(ex.Message.ToString & vbCrLf & "P_GetTransTblMfCarKindFrmName", "S", 1)
        End Try
        Call DatReader.Close()
        Call CmdDat.Dispose()
        If BlnOpenMdbFlg = True Then Call S_JetMdbCloseDataMdbRO()
    End Function
#End Region
End Module
