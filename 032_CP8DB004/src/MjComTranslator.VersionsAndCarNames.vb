' Looks up single values from the program's OleDb databases: a customer-car id by chassis number,
' a customer's billing class and billing code, a branch name, car-name and car-kind keys, and the
' version stamp kept in four separate database files. Most functions follow the same path: check
' the input, open the needed connection only when its Pub open-mode flag shows it closed, build
' SQL, read the first row, release the reader and command, and close the connection only if this
' call opened it. A connection a caller opened earlier therefore stays open across these lookups.
' Failures in the master lookups are reported through S_MsgBox, while the version readers drop
' them silently and return their literal defaults. P_GetTransCustomerBillKubun opens nothing
' itself and instead walks billing links one customer at a time through P_GetTransCustomer.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Module MjComTranslator

    '--------------------------------------------------------------------------------------------------------------
    '   関数名      P_GetTransCustomerCarFrmShadaiBango
    '       更新    2009/08/31
    '   機能        車台番号キーに紐づくお客様車両登録IDデータの IDを返す
    '   備考        顧客車両テーブルになければ -1 を返す
    '           OutIntCnt 該当データの件数
    '--------------------------------------------------------------------------------------------------------------
    Public Function P_GetTransCustomerCarFrmShadaiBango(
                    ByVal InStrSahdaiBango As String, _
                    ByRef OutIntCnt As Integer) As Integer

        Dim StrSQL         As String
        Dim StrSQLFROM     As String
        Dim StrSQLSelect   As String
        Dim StrSQLWHERE    As String
        Dim StrSQLOrder    As String

        Dim objCom         As OleDbCommand
        Dim objDR          As OleDbDataReader
        ' BlnDataOpen records whether this call opened the read-only connection, so the end of the
        ' function closes it only in that case.
        Dim BlnDataOpen    As Boolean

        ' -1 means not found. It is also the result for a blank chassis number or a failed open,
        ' and OutIntCnt stays 0 in all of these cases.
        P_GetTransCustomerCarFrmShadaiBango = -1
        OutIntCnt = 0

        '車台番号のチェック
        If Trim(InStrSahdaiBango & "") = "" Then Exit Function

        '初期処理
        BlnDataOpen = False

        'データベースオープン
        If PubBlnOpenModeDataRo = False Then
            ' The read-only connection is opened here only when PubBlnOpenModeDataRo shows it
            ' closed; a connection already open for the caller is reused and left open.
            If P_JetMdbOpenDataMDBRO() = False Then
                Call S_MsgBox("データベースOPENエラー" & vbNewLine & "処理を中止します。", "S", 1)
                Exit Function
            End If
            BlnDataOpen = True
        End If

        '--- SQL発行 ------------------------
        StrSQLSelect = "SELECT TblMfCustomerCarNew.* "
        StrSQLFROM = "FROM TblMfCustomerCarNew "

        StrSQLWHERE = "WHERE ("
        ' Single quotes are doubled so that a chassis number containing ' stays inside the SQL
        ' string literal. The value is trimmed, so ' AB12 ' matches AB12.
        StrSQLWHERE = StrSQLWHERE & "(TblMfCustomerCarNew.ShadaiBango='" & Replace(Trim(InStrSahdaiBango & ""), "'", "''") & "') AND "
        ' Rows flagged as deleted are skipped. DeleteFlg is compared as the text '0'.
        StrSQLWHERE = StrSQLWHERE & "(TblMfCustomerCarNew.DeleteFlg='0')"
        StrSQLWHERE = StrSQLWHERE & ") "
        ' Ascending order on CustCarIdKey puts the smallest id among the matching live records on
        ' the first row read. For example, ids 15 and 7 for the same chassis number give 7.
        StrSQLOrder = "Order by TblMfCustomerCarNew.CustCarIdKey "

        StrSQL = StrSQLSelect & StrSQLFROM & StrSQLWHERE & StrSQLOrder

        ' ExecuteReader runs before the Try, so only errors raised while reading or converting the
        ' row reach the message box below.
        objCom = New OleDbCommand(StrSQL, PubCnDatRo)
        objDR = objCom.ExecuteReader

        'データ取得
        Try
            ' Read moves to the first row, and HasRows then tells whether the query returned
            ' anything at all.
            objDR.Read()

            'データ取得状態チェック
            If objDR.HasRows = True Then
                ' The key is read as text, trimmed and turned into a whole number with Int, so a
                ' stored '12' returns 12.
                P_GetTransCustomerCarFrmShadaiBango = Int(Trim(objDR("CustCarIdKey").ToString & ""))
                ' The same WHERE clause is reused to count every matching live record. Callers can
                ' see when one chassis number is registered more than once, for example a count of
                ' 2 together with the smallest id.
                OutIntCnt = P_GetRecCountRO("TblMfCustomerCarNew", StrSQLWHERE)
            End If

        Catch ex As Exception
            Call S_MsgBox(ex.Message.ToString & vbNewLine & "P_GetTransCustomerCarFrmShadaiBango", "S", 1)

        End Try

        'データベースクローズ
        objDR.Close()
        ' The reader and command are released whether or not the read succeeded.
        objCom.Dispose()

        'データベースオープンしていた場合はクローズ
        If BlnDataOpen = True Then
            Call S_JetMdbCloseDataMdbRO()
        End If

    End Function

    '    End     P_GetTransCustomerCarFrmShadaiBango     2009/08/31
    '--------------------------------------------------------------------------------------------------------------
    '   関数名      P_GetTransCustomerBillKubun
    '       更新    2009/08/31
    '   機能        お客様Ｉdをキーに、顧客テーブルの請求区分に基づいた請求先コードを返す
    '   備考
    '--------------------------------------------------------------------------------------------------------------
    Public Function P_GetTransCustomerBillKubun(ByVal InStrIndex As String, ByVal InBlnAlarmMsgMode As Boolean, ByRef strOutBilingCd As String) As String
        'アラームメッセージ出力モード
        'True            メッセージ出力
        'False           メッセージ表示をしない

        'IN : InStrIndex　　　　顧客ID
        'OUT：strOutBilingCd   請求先コード
        'Return                "0","1","2":請求区分
        '                      "4":請求先コードの請求区分が不正
        '                      "5":遡り回数オーバー
        '                      "6":請求先コードがない

        Dim strCustomer As String
        Dim strBilling As String        '請求先コード

        Dim intRecursiveCount As Integer    ' 遡り回数

        Dim BlnExitLoop As Boolean          ' ループ離脱
        Dim intCusBillKubun As Integer
        Dim strMsg As String

        Dim aryWk() As String

        ' intCusBillKubun is an Integer. With Option Strict Off, text codes such as "6" are
        ' converted to numbers here and back to text on return, so 6 comes back as "6".
        ' strOutBilingCd stays "0" unless the chain ends at a class 1 or 2 record reached through
        ' at least one billing link.
        intCusBillKubun = "0"   '初期化
        strOutBilingCd = "0"

        ' strBilling is the id currently being read: first the customer itself, then each billing
        ' code that is followed.
        strBilling = InStrIndex

        BlnExitLoop = False
        ' A customer not found on the first read returns "0" with no billing code, the same result
        ' as a plain class 0 customer.
        intRecursiveCount = 0
        ' Each pass reads one customer through P_GetTransCustomer(…, 4), whose reply the code
        ' splits on Tab into the class (element 0) and the billing code (element 1). Class 3 means
        ' the billing code is followed to another customer. The loop ends when a record settles
        ' the class or when a status of 4, 5 or 6 is set.
        Do Until BlnExitLoop = True

            '次の顧客を読む
            strCustomer = P_GetTransCustomer(strBilling, 4)

            '［4 = 請求区分］
            If Trim(strCustomer & Space(1)) = "" Then
                'データなし
                If intRecursiveCount = 0 Then
                    '請求作成の対象としない(出力する必要がない)
                    BlnExitLoop = True
                Else
                    '請求先コードが存在しない
                    intCusBillKubun = "6" '「請求先コードはない」と判断

                    ' A missing record after at least one link means the billing code leads
                    ' nowhere. For example, A has class 3 and billing code 500, but 500 is not
                    ' found, which gives "6".
                    BlnExitLoop = True
                End If
            Else


                'データ取得できた

                'インデックス部分とデータ部分を分ける
                aryWk = strCustomer.Split(ControlChars.Tab)

                'Tabが含まれていなかった場合エラー
                If UBound(aryWk) < 1 Then
                    ' A reply without a Tab cannot be split into class and billing code, so it is
                    ' treated like a missing record: "0" at the start, "6" after a link.
                    If intRecursiveCount = 0 Then
                        '請求作成の対象としない(出力する必要がない)
                        BlnExitLoop = True
                    Else
                        '請求先コードが存在しない
                        intCusBillKubun = "6" '「請求先コードはない」と判断

                        BlnExitLoop = True
                    End If
                Else

                    'Tabが含まれていた場合
                    If intRecursiveCount = 0 Then
                        '対象顧客の場合
                        Select Case aryWk(0)
                            ' For the customer itself, classes 0, 1 and 2 are final and are
                            ' returned as they are, without a billing code.
                            Case "0", "1", "2"
                                '請求先コードは必要ない
                                intCusBillKubun = aryWk(0)
                                BlnExitLoop = True

                            ' Class 3 needs a numeric billing code. IsNumeric on the trimmed text
                            ' rejects blanks and letters, so '' or 'A1' gives "6", while ' 120 '
                            ' moves on to customer 120.
                            Case "3"
                                '請求先コードは必要がある

                                If IsNumeric(Trim(aryWk(1) & Space(1))) = False Then
                                    '請求先コードが存在しない
                                    intCusBillKubun = "6" '「請求先コードはない」と判断

                                    BlnExitLoop = True
                                Else
                                    '請求先ID(コード)を確定
                                    strBilling = Trim(aryWk(1) & Space(1))
                                    '遡り回数をカウント
                                    intRecursiveCount = intRecursiveCount + 1
                                End If
                            ' Any other class on the starting customer ends the walk with the
                            ' initial "0".
                            Case Else

                                '請求先コードは必要ない
                                BlnExitLoop = True
                        End Select
                    Else
                        '請求先コードを遡った場合
                        Select Case aryWk(0)
                            ' A linked billing customer whose class is 0 is reported as status
                            ' "4".
                            Case "0"

                                '対応なし
                                intCusBillKubun = "4" '「請求先コードの請求区分が不正」と判断
                                BlnExitLoop = True

                            ' A linked customer of class 1 or 2 ends the walk: its class is
                            ' returned and its id becomes strOutBilingCd. For example, A has class
                            ' 3 with billing code 500, and 500 has class 2, which gives "2" with
                            ' billing code "500".
                            Case "1", "2"
                                '請求先コードは必要ない
                                intCusBillKubun = aryWk(0)
                                strOutBilingCd = strBilling
                                BlnExitLoop = True

                            ' Another class 3 record continues the chain. Unlike the first hop,
                            ' this hop is checked against the limit.
                            Case "3"
                                '請求先コードは必要がある
                                If IsNumeric(Trim(aryWk(1) & Space(1))) = False Then
                                    '請求先コードが存在しない
                                    intCusBillKubun = "6" '「請求先コードはない」と判断

                                    BlnExitLoop = True
                                Else
                                    '請求先ID(コード)を確定
                                    strBilling = Trim(aryWk(1) & Space(1))

                                    '遡り回数をカウント
                                    intRecursiveCount = intRecursiveCount + 1
                                    ' The limit stops cycles such as A→B→A. The counter passes 10
                                    ' when the eleventh class 3 record in a row is read, which
                                    ' gives "5".
                                    If intRecursiveCount > 10 Then
                                        '遡り回数オーバー
                                        intCusBillKubun = "5" '「請求顧客が不正である」と判断
                                        BlnExitLoop = True
                                    End If

                                End If
                            ' An unknown class on a linked record ends the walk with the status
                            ' still at its initial 0 and no billing code.
                            Case Else
                                BlnExitLoop = True
                        End Select

                    End If
                End If

            End If
        Loop

        ' Messages are shown only for statuses 4, 5 and 6 and only when the caller asks for them;
        ' the return value is the same either way.
        If InBlnAlarmMsgMode = True Then
            strMsg = ""
            ' Under Option Strict Off the Integer status is compared with the text cases by
            ' conversion, so status 5 matches Case "5".
            Select Case intCusBillKubun
                Case "4"
                    strMsg = "このデータのお客様に設定された請求区分、請求先コードに" & vbNewLine & _
                             "整合性がありません。" & vbNewLine & _
                             "例）請求区分が「請求先マスタに従う」で請求先コードの請求区分が不正である" & vbNewLine & _
                             "　　事が考えられます。" & vbNewLine & _
                             "顧客マスタメンテで この顧客データの請求区分、請求先コード並びに" & vbNewLine & _
                             "請求先コードの顧客データの請求区分を再確認して下さい。"
                Case "5"
                    strMsg = "このデータのお客様に設定された請求区分、請求先コードに" & vbNewLine & _
                             "整合性がありません。" & vbNewLine & _
                             "例）請求区分が「請求先マスタに従う」で" & vbNewLine & _
                             "　　請求先コードの顧客データの請求区分が「請求先マスタに従う」になっている" & vbNewLine & _
                             "　　事が考えられます。" & vbNewLine & _
                             "顧客マスタメンテで この顧客データの請求区分、請求先コード並びに" & vbNewLine & _
                             "請求先コードの顧客データの請求区分を再確認して下さい。"
                Case "6"
                    strMsg = "このデータのお客様に設定された請求区分、請求先コードに" & vbNewLine & _
                             "整合性がありません。" & vbNewLine & _
                             "例）請求区分が「請求先マスタに従う」で請求先コードが未設定または削除データである" & vbNewLine & _
                             "　　事が考えられます。" & vbNewLine & _
                             "顧客マスタメンテで この顧客データの請求区分、請求先コード並びに" & vbNewLine & _
                             "請求先コードの顧客データの請求区分を再確認して下さい。"
                Case Else
            End Select

            If strMsg <> "" Then
                Call S_MsgBox(strMsg, "S", 1)
            End If

        End If

        P_GetTransCustomerBillKubun = intCusBillKubun

    End Function
    '   end     P_GetTransCustomerBillKubun     2009/08/31
    '--------------------------------------------------------------------------------------------------------------
    '   関数名      P_GetTransTblMfBlanch
    '       更新    2009/09/28
    '   機能        営業所No　→　営業所名,略名,営業所名カナを返す
    '   備考
    '--------------------------------------------------------------------------------------------------------------
    Public Function P_GetTransTblMfBlanch(ByVal InIntIndex As Integer, _
                                          ByVal InIntOutField As Integer) As String

        Dim StrSQL          As String
        Dim StrSQLFROM      As String
        Dim StrSQLSelect    As String
        Dim StrSQLWHERE     As String

        Dim objCom          As OleDbCommand
        Dim objDR           As OleDbDataReader
        Dim BlnDataOpen     As Boolean

        ' "" is returned for a failed open or when no branch row matches.
        P_GetTransTblMfBlanch = ""

        '営業所Noのチェック
        If Not IsNumeric(Trim(InIntIndex & Space(1))) Then Exit Function

        '初期処理
        BlnDataOpen = False

        'データベースオープン
        If PubBlnOpenModeDataRo = False Then
            ' Same open-if-closed rule as the chassis lookup: BlnDataOpen marks that this call
            ' must close the read-only connection at the end.
            If P_JetMdbOpenDataMDBRO() = False Then
                Call S_MsgBox("データベースOPENエラー" & vbNewLine & "処理を中止します。", "S", 1)
                Exit Function
            End If
            BlnDataOpen = True
        End If

        '--- SQL発行 ------------------------
        StrSQLSelect = "SELECT TblMfBlanch.* "
        StrSQLFROM = "FROM TblMfBlanch "

        ' The branch number is an Integer and is placed into the SQL as digits, so 3 gives WHERE
        ' BlanchNo = 3.
        StrSQLWHERE = "WHERE BlanchNo = " & InIntIndex & " "

        StrSQL = StrSQLSelect & StrSQLFROM & StrSQLWHERE


        objCom = New OleDbCommand(StrSQL, PubCnDatRo)
        objDR = objCom.ExecuteReader

        'データ取得
        Try
            objDR.Read()

            'データ取得状態チェック
            If objDR.HasRows = True Then
                ' InIntOutField picks the column: 0 reads BlanchName, 1 reads BlanchNameS and 2
                ' reads BlanchNameKana. Any other value leaves the result "".
                Select Case InIntOutField
                    Case 0
                        P_GetTransTblMfBlanch = objDR("BlanchName").ToString
                    Case 1
                        P_GetTransTblMfBlanch = objDR("BlanchNameS").ToString
                    Case 2
                        P_GetTransTblMfBlanch = objDR("BlanchNameKana").ToString
                    Case Else
                End Select
            End If

        Catch ex As Exception
            ' Read errors are shown with the function name appended, so the message tells which
            ' lookup failed.
            Call S_MsgBox(ex.Message.ToString & vbNewLine & "P_GetTransTblMfBlanch", "S", 1)

        End Try

        'データベースクローズ
        objDR.Close()
        objCom.Dispose()

        'データベースオープンしていた場合はクローズ
        If BlnDataOpen = True Then
            Call S_JetMdbCloseDataMdbRO()
        End If

    End Function

    '   end     P_GetTransTblMfBlanch       2009/09/28
    '--------------------------------------------------------------------------------------------------------------
    '   関数名      P_GetTransDataBaseVersion
    '       新規    2010/03/30
    '   機能        DataMDB  の　データベースのバージョンを返す
    '   備考
    '--------------------------------------------------------------------------------------------------------------
    Public Function P_GetTransDataBaseVersion() As String

        Dim BlnDataOpen    As Boolean

        Dim StrSQL         As String
        Dim StrSQLFROM     As String
        Dim StrSQLSelect   As String
        Dim StrSQLWHERE    As String
        Dim BlnOpenFlg     As Boolean
        Dim objCom         As OleDbCommand
        Dim objDR          As OleDbDataReader


        ' The literal set here is what the caller gets whenever the stamp cannot be read: a failed
        ' open, no a_Version table, no row with IdKey 1, or any error while reading.
        P_GetTransDataBaseVersion = "2011/01/05"

        '初期処理
        BlnDataOpen = False

        'データベースオープン
        If PubBlnOpenModeData = True Then
            ' When the writable data connection is already open, PubCnDat is used and nothing is
            ' opened or closed here.
            BlnOpenFlg = False
        ElseIf PubBlnOpenModeDataRo = False Then
            ' Otherwise the read-only connection is opened if needed, and BlnDataOpen marks it for
            ' closing.
            If P_JetMdbOpenDataMDBRO() = False Then
                Call S_MsgBox("データベースOPENエラー" & vbNewLine & "処理を中止します。", "S", 1)
                Exit Function
            End If
            BlnOpenFlg = True
            BlnDataOpen = True
        Else
            BlnOpenFlg = True
        End If

        ' If P_CheckTableUmu reports no a_Version table, the default is kept, and a connection
        ' opened above is closed before leaving.
        If P_CheckTableUmu("a_Version") = False Then
            If BlnDataOpen = True Then Call S_JetMdbCloseDataMdbRO()
            Exit Function
        End If

        '--- SQL発行 ------------------------
        StrSQLSelect = "SELECT a_Version.* "
        StrSQLFROM = "FROM a_Version "
        ' Only the row with IdKey 1 is read; its UpdateDate text becomes the version.
        StrSQLWHERE = "WHERE IdKey = 1 "

        StrSQL = StrSQLSelect & StrSQLFROM & StrSQLWHERE

        ' Errors are caught without any message, which leaves the default as the result.
        Try
            ' BlnOpenFlg picks the connection. It is True when the read-only one is used.
            If BlnOpenFlg = True Then
                objCom = New OleDbCommand(StrSQL, PubCnDatRo)
                objDR = objCom.ExecuteReader
                objDR.Read()

                If objDR.HasRows = True Then
                    ' データ設定
                    P_GetTransDataBaseVersion = Trim(objDR("UpdateDate").ToString & Space(1))
                End If

                objDR.Close()
                objCom.Dispose()
            Else
                ' The same query runs over the writable connection chosen above.
                objCom = New OleDbCommand(StrSQL, PubCnDat)
                objDR = objCom.ExecuteReader
                objDR.Read()

                If objDR.HasRows = True Then
                    ' データ設定
                    P_GetTransDataBaseVersion = Trim(objDR("UpdateDate").ToString & Space(1))
                End If
                objDR.Close()
                objCom.Dispose()
            End If

        Catch ex As Exception

        End Try

        'データベースオープンしていた場合はクローズ
        If BlnDataOpen = True Then
            Call S_JetMdbCloseDataMdbRO()
        End If

    End Function

    '   end     P_GetTransDataBaseVersion       2010/03/30
    '--------------------------------------------------------------------------------------------------------------
    '   関数名      P_GetTransTmpDataBaseVersion1
    '       新規    2010/04/06
    '   機能        一時Temp1テーブルのデータベースのバージョンを返す
    '   備考
    '--------------------------------------------------------------------------------------------------------------
    Public Function P_GetTransTmpDataBaseVersion1() As String

        Dim BlnDataOpen    As Boolean

        Dim StrSQL         As String
        Dim StrSQLFROM     As String
        Dim StrSQLSelect   As String
        Dim StrSQLWHERE    As String
        Dim objCom         As OleDbCommand
        Dim objDR          As OleDbDataReader

        ' This default is returned when Temp1 cannot be opened, the table is empty or reading
        ' fails.
        P_GetTransTmpDataBaseVersion1 = "2011/01/05"

        '初期処理
        BlnDataOpen = False

        'データベースオープン
        If PubBlnOpenModeTemp1 = False Then
            ' Temp1 has its own open flag and its own open/close pair; only a connection opened
            ' here is closed at the end.
            If P_JetMdbOpenTempMdb1() = False Then
                Call S_MsgBox("TEMP1データベースOPENエラー" & vbNewLine & "処理を中止します。", "S", 1)
                Exit Function
            End If
            BlnDataOpen = True
        End If

        '--- SQL発行 ------------------------
        StrSQLSelect = "SELECT * "
        ' Brackets are needed because the table name starts with ~. There is no WHERE clause, so
        ' the first row the engine returns supplies VersionInfo.
        StrSQLFROM = "FROM [~VersionInfo] "

        StrSQLWHERE = ""

        StrSQL = StrSQLSelect & StrSQLFROM & StrSQLWHERE

        ' A failure while reading is dropped silently and the default stands.
        Try
            objCom = New OleDbCommand(StrSQL, PubCnectTemp1)
            objDR = objCom.ExecuteReader
            objDR.Read()

            If objDR.HasRows = True Then
                ' データ設定
                P_GetTransTmpDataBaseVersion1 = Trim(objDR("VersionInfo").ToString & Space(1))
            End If

            objDR.Close()
            objCom.Dispose()

        Catch ex As Exception

        End Try

        'データベースオープンしていた場合はクローズ
        If BlnDataOpen = True Then
            Call S_JetMdbCloseTempMdb1()
        End If

    End Function

    '   end     P_GetTransTmpDataBaseVersion1    2010/04/06
    '--------------------------------------------------------------------------------------------------------------
    '   関数名      P_GetTransDataBaseVersionPRT
    '       新規    2010/04/15
    '   機能        印刷用 (PrtData.Mdb) のデータベースのバージョンを返す
    '   備考
    '--------------------------------------------------------------------------------------------------------------
    Public Function P_GetTransDataBaseVersionPRT() As String

        Dim BlnDataOpen    As Boolean

        Dim StrSQL         As String
        Dim StrSQLFROM     As String
        Dim StrSQLSelect   As String
        Dim StrSQLWHERE    As String

        Dim objCom         As OleDbCommand
        Dim objDR          As OleDbDataReader

        ' This default differs from the one used by the main data and Temp1 readers. It is what
        ' the caller gets when the print database's stamp cannot be read.
        P_GetTransDataBaseVersionPRT = "2011/08/25"

        '初期処理
        BlnDataOpen = False

        'データベースオープン
        If PubBlnOpenModeDataPrtData = False Then
            ' BlnDataOpen is set before the open is tried; after a successful open it tells the
            ' end of the function to close the print connection.
            BlnDataOpen = True
            If P_JetMdbOpenDataMDBPrtData() = False Then
                Call S_MsgBox("データベースオープンエラー P_GetTransDataBaseVersionPRT" & vbNewLine & PubStrTmpFullName1, "S", 1)
                Exit Function
            End If
        End If

        ' P_PRT_CheckTableUmu is the check used for the print file; when it returns False, the
        ' default is returned and a connection opened here is closed.
        If P_PRT_CheckTableUmu("a_Version") = False Then
            If BlnDataOpen = True Then Call S_JetMdbCloseDataMdbPrtData()
            Exit Function
        End If

        '--- SQL発行 ------------------------
        StrSQLSelect = "SELECT a_Version.* "
        StrSQLFROM = "FROM a_Version "
        StrSQLWHERE = "WHERE IdKey = 1 "

        StrSQL = StrSQLSelect & StrSQLFROM & StrSQLWHERE

        Try
            ' UpdateDate of row IdKey 1 is read over PubCnDatPrtData, with the same table layout
            ' as the main data file.
            objCom = New OleDbCommand(StrSQL, PubCnDatPrtData)
            objDR = objCom.ExecuteReader
            objDR.Read()

            If objDR.HasRows = True Then
                ' データ設定
                P_GetTransDataBaseVersionPRT = Trim(objDR("UpdateDate").ToString & Space(1))
            End If
            objDR.Close()
            objCom.Dispose()

        Catch ex As Exception

        End Try

        'データベースオープンしていた場合はクローズ
        If BlnDataOpen = True Then
            Call S_JetMdbCloseDataMdbPrtData()
        End If

    End Function

    '   end     P_GetTransDataBaseVersionPRT    2010/04/15
    '--------------------------------------------------------------------------------------------------------------
    '   関数名      P_GetTransDataBaseVersionZ
    '       新規    2010/04/15
    '   機能        Zdata のデータベースのバージョンを返す
    '   備考
    '--------------------------------------------------------------------------------------------------------------
    Public Function P_GetTransDataBaseVersionZ() As String

        Dim BlnDataOpen    As Boolean

        Dim StrSQL         As String
        Dim StrSQLFROM     As String
        Dim StrSQLSelect   As String
        Dim StrSQLWHERE    As String

        Dim objCom         As OleDbCommand
        Dim objDR          As OleDbDataReader

        ' This default is returned when Zdata cannot be opened, has no a_Version table or no IdKey
        ' 1 row, or reading fails.
        P_GetTransDataBaseVersionZ = "2011/08/25"

        '初期処理
        BlnDataOpen = False

        'データベースオープン
        If PubBlnOpenModeZdata = False Then
            BlnDataOpen = True
            ' Zdata has its own open flag and its own open/close pair. BlnDataOpen, set just
            ' above, makes the end of the function close only a connection opened here.
            If P_JetMdbOpenZdata() = False Then
                Call S_MsgBox("データベースオープンエラー P_GetTransDataBaseVersionPRT" & vbNewLine & PubStrTmpFullName1, "S", 1)
                Exit Function
            End If
        End If

        ' The schema query takes its restrictions in the order catalog, schema, table name, table
        ' type. Zero rows means no user table named a_Version exists, so the default is kept.
        If PubCnectZdata.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, "a_Version", "TABLE"}).Rows.Count = 0 Then
            If BlnDataOpen = True Then Call S_JetMdbCloseZdata()
            Exit Function
        End If

        '--- SQL発行 ------------------------
        StrSQLSelect = "SELECT a_Version.* "
        StrSQLFROM = "FROM a_Version "
        StrSQLWHERE = "WHERE IdKey = 1 "

        StrSQL = StrSQLSelect & StrSQLFROM & StrSQLWHERE

        Try
            ' UpdateDate of row IdKey 1 is read directly over PubCnectZdata.
            objCom = New OleDbCommand(StrSQL, PubCnectZdata)
            objDR = objCom.ExecuteReader
            objDR.Read()

            If objDR.HasRows = True Then
                ' データ設定
                P_GetTransDataBaseVersionZ = Trim(objDR("UpdateDate").ToString & Space(1))
            End If
            objDR.Close()
            objCom.Dispose()

        Catch ex As Exception

        End Try

        'データベースオープンしていた場合はクローズ
        If BlnDataOpen = True Then
            Call S_JetMdbCloseZdata()
        End If

    End Function

    '   end     P_GetTransDataBaseVersionZ      2010/04/15
    '--------------------------------------------------------------------------------------------------------------
    '   関数名      P_GetTransTblMfCarNameFrmName
    '       新規    2011/01/05
    '   機能        車種名をキーに、ID　を返す
    '   備考
    '   戻り値      ""なら車名マスタなしという検索結果
    '--------------------------------------------------------------------------------------------------------------
    Public Function P_GetTransTblMfCarNameFrmName(ByVal InStrCarName As String, ByVal InIntDeleteFlgMode As Integer) As String

        Dim BlnDataOpen    As Boolean

        Dim StrSQL         As String
        Dim StrSQLFROM     As String
        Dim StrSQLSelect   As String
        Dim StrSQLWHERE    As String

        Dim objCom        As OleDbCommand
        Dim objDR         As OleDbDataReader

        ' "" means no matching car name. A blank name returns "" without touching the database.
        P_GetTransTblMfCarNameFrmName = ""

        '車名のチェック
        'ブランクだった場合 抜けます
        If Trim(InStrCarName & Space(1)) = "" Then Exit Function

        '初期処理
        BlnDataOpen = False

        'データベースオープン
        If PubBlnOpenModeDataRo = False Then
            If P_JetMdbOpenDataMDBRO() = False Then
                Call S_MsgBox("データベースOPENエラー" & vbNewLine & "処理を中止します。", "S", 1)
                Exit Function
            End If
            BlnDataOpen = True
        End If

        '--- SQL発行 ------------------------
        StrSQLSelect = "SELECT TblMfCarName.* "
        StrSQLFROM = "FROM TblMfCarName "
        ' The name is bound through a ? placeholder, so quotes in it need no escaping.
        StrSQLWHERE = "WHERE (CarName = ?) "

        '取得データ条件（１：削除データを除く　２：削除データのみ　その他：すべてのデータ）
        Select Case InIntDeleteFlgMode
            Case 1
                StrSQLWHERE = StrSQLWHERE & "AND (DeleteFlg='0') "
            Case 2
                StrSQLWHERE = StrSQLWHERE & "AND (DeleteFlg='1') "
            Case Else
                '上記以外、条件なし・・・すべてのデータ
        End Select

        StrSQL = StrSQLSelect & StrSQLFROM & StrSQLWHERE

        objCom = New OleDbCommand(StrSQL, PubCnDatRo)
        ' OleDb binds parameters by position, not by the @ name, so this single value fills the
        ' one ? above. The untrimmed name is bound, so surrounding spaces must match exactly.
        objCom.Parameters.AddWithValue("@CarName", InStrCarName)
        ' There is no ORDER BY, so if several rows share the name, the key of the first row the
        ' engine returns is used. The delete-flag mode decides which rows qualify: for a name
        ' whose only row is flagged deleted, mode 1 gives "" while mode 0 returns its key.
        objDR = objCom.ExecuteReader

        'データ取得
        Try
            objDR.Read()

            'データ取得状態チェック
            If objDR.HasRows = True Then
                ' データ設定
                P_GetTransTblMfCarNameFrmName = objDR("CarNameKey").ToString   ' 車名ID
            End If

        Catch ex As Exception
            ' The function name is appended to the error text so that the message identifies this
            ' lookup.
            Call S_MsgBox(ex.Message.ToString & vbNewLine & "P_GetTransTblMfCarNameFrmName", "S", 1)

        End Try

        'データベースクローズ
        objDR.Close()
        objCom.Dispose()

        'データベースオープンしていた場合はクローズ
        If BlnDataOpen = True Then
            Call S_JetMdbCloseDataMdbRO()
        End If

    End Function

    '   end     P_GetTransTblMfCarNameFrmName       2011/01/05
    '--------------------------------------------------------------------------------------------------------------
    '   関数名      P_GetTransTblMfCarKindFrmName
    '       新規    2011/01/05
    '   機能        車種名、車種をキーに、ID　を返す
    '   備考
    '   戻り値      ""なら車種マスタなしという検索結果
    '--------------------------------------------------------------------------------------------------------------
    Public Function P_GetTransTblMfCarKindFrmName(ByVal InStrCarName As String, ByVal InStrCarKind As String, ByVal InIntDeleteFlgMode As Integer) As String

        Dim BlnDataOpen    As Boolean

        Dim StrSQL         As String
        Dim StrSQLFROM     As String
        Dim StrSQLSelect   As String
        Dim StrSQLWHERE    As String

        Dim objCom        As OleDbCommand
        Dim objDR         As OleDbDataReader

        ' "" means no matching car kind. Only the car name is checked for blank, so an empty kind
        ' still runs the query and matches only rows whose KindOfCar is empty.
        P_GetTransTblMfCarKindFrmName = ""

        '車名のチェック
        'ブランクだった場合 抜けます
        If Trim(InStrCarName & Space(1)) = "" Then Exit Function

        '初期処理
        BlnDataOpen = False

        'データベースオープン
        If PubBlnOpenModeDataRo = False Then
            ' Same open-if-closed rule: only a read-only connection opened here is closed at the
            ' end.
            If P_JetMdbOpenDataMDBRO() = False Then
                Call S_MsgBox("データベースOPENエラー" & vbNewLine & "処理を中止します。", "S", 1)
                Exit Function
            End If
            BlnDataOpen = True
        End If

        '--- SQL発行 ------------------------
        StrSQLSelect = "SELECT TblMfCarKind.* "
        StrSQLFROM = "FROM TblMfCarKind "
        StrSQLWHERE = "WHERE "
        StrSQLWHERE = StrSQLWHERE & "(CarName = ?) "
        StrSQLWHERE = StrSQLWHERE & "AND (KindOfCar = ?) "
        ' Besides name and kind, only rows holding the fixed value '000000' in KatashikiNo and
        ' '999999' in RuibetsuNo qualify.
        StrSQLWHERE = StrSQLWHERE & "AND (KatashikiNo ='000000') "
        StrSQLWHERE = StrSQLWHERE & "AND (RuibetsuNo ='999999') "

        '取得データ条件（１：削除データを除く　２：削除データのみ　その他：すべてのデータ）
        Select Case InIntDeleteFlgMode
            Case 1
                StrSQLWHERE = StrSQLWHERE & "AND (DeleteFlg='0') "
            Case 2
                StrSQLWHERE = StrSQLWHERE & "AND (DeleteFlg='1') "
            Case Else
                '上記以外、条件なし・・・すべてのデータ
        End Select

        StrSQL = StrSQLSelect & StrSQLFROM & StrSQLWHERE

        objCom = New OleDbCommand(StrSQL, PubCnDatRo)
        ' Parameters must be added in the same order as the ? marks, car name first and then kind;
        ' swapping these two lines would swap the values.
        objCom.Parameters.AddWithValue("@CarName", InStrCarName)
        ' Appending "" turns a Nothing kind into an empty string, so a value is always bound.
        objCom.Parameters.AddWithValue("@KindOfCar", InStrCarKind & "")
        objDR = objCom.ExecuteReader

        'データ取得
        Try
            objDR.Read()

            'データ取得状態チェック
            If objDR.HasRows = True Then
                ' データ設定
                P_GetTransTblMfCarKindFrmName = objDR("KindOfCarKey").ToString   ' 車種ID＠車種テーブル
            End If

        Catch ex As Exception
            ' Read errors are shown with this function's name appended.
            Call S_MsgBox(ex.Message.ToString & vbNewLine & "P_GetTransTblMfCarKindFrmName", "S", 1)

        End Try

        'データベースクローズ
        objDR.Close()
        objCom.Dispose()

        'データベースオープンしていた場合はクローズ
        If BlnDataOpen = True Then
            Call S_JetMdbCloseDataMdbRO()
        End If

    End Function

    '   End     P_GetTransTblMfCarKindFrmName       2011/01/05
End Module
