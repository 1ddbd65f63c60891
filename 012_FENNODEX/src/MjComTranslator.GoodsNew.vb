' Turns a numeric product ID into text from one of two product master tables. The ID is validated
' first, and then the table is chosen from the argument or from PubIntProductOfKind. For output
' mode 0, a few reserved IDs get fixed records without touching the database. Other IDs are read
' through the read-only JET OLE DB connection PubCnDatRo. If PubBlnOpenModeDataRo says that
' connection is closed, the function opens it and closes it again itself. The matched row is then
' formatted according to InIntOutField: the whole record, a name, or tab-separated subsets.
Partial Module MjComTranslator
    'ID(TEXT)をテーブル内容(TEXT)に変換(2000/02/23....)
    Public Function P_GetTransTblMfShohinNew(ByVal InStrIndex As String _
                                           , ByVal InIntOutField As Integer _
                                           , Optional ByVal InIntTargetTable As Integer = 0) As String
        ' Set only when this call opened the read-only connection, so that the connection is
        ' closed only by the call that opened it.
        Dim BlnProductOpen As Boolean           '//M040204
        Dim MySqlComOle As System.Data.OleDb.OleDbCommand
        Dim MySqlRdrOle As System.Data.OleDb.OleDbDataReader
        Dim StrSql As String
        Dim StrSqlFROM As String
        Dim StrSqlWHERE As String
        Dim StrBuff As String
        ' Holds 1 for TblMfShohin and 2 for TblMfShohinHan; the reserved-ID branch checks it.
        Dim IntTblTarget As Integer
        Dim MastTbl As String

        ' This is the default result, kept by every early exit and by a lookup that finds no row.
        ' Mode 100 defaults to "0", so together with case 100 below it acts as a 0/1 existence
        ' flag. Every other mode defaults to an empty string.
        If InIntOutField = 100 Then
            P_GetTransTblMfShohinNew = "0"
        Else
            P_GetTransTblMfShohinNew = ""
        End If

        ' Appending a space before Trim makes a Nothing argument become an empty string, so
        ' IsNumeric never receives Nothing. Non-numeric input leaves the default result in place.
        If IsNumeric(Trim(InStrIndex & Space(1))) = False Then Exit Function
        ' A second gate on the trimmed ID. If P_CheckLongNumber returns False, the default is
        ' returned without any query.
        If P_CheckLongNumber(Trim(InStrIndex & "")) = False Then Exit Function
        ' The trimmed form is what CInt and Int parse below, and what goes into the WHERE clause.
        InStrIndex = Trim(InStrIndex & "")

        ' A target of 0 follows the global product kind: kind 2 selects TblMfShohinHan, and any
        ' other kind selects TblMfShohin.
        If InIntTargetTable = 0 Then
            If PubIntProductOfKind = 2 Then
                MastTbl = "TblMfShohinHan"
                IntTblTarget = 2
            Else
                MastTbl = "TblMfShohin"
                IntTblTarget = 1
            End If
        ElseIf InIntTargetTable = 1 Then
            MastTbl = "TblMfShohin"        '//医療用
            IntTblTarget = 1
        Else
            MastTbl = "TblMfShohinHan"     '//薬局用
            IntTblTarget = 2
        End If

        ' Reserved IDs are answered from constants only in full-record mode 0. In any other mode,
        ' the same IDs go to the database like ordinary IDs.
        If InIntOutField = 0 Then
            If CInt(InStrIndex) >= 2000000000 Then
                ' ID 2000000000 returns this fixed tab-separated record for both tables. It takes
                ' the place of a database row in mode 0, so callers can split it the same way.
                If CInt(InStrIndex) = 2000000000 Then
                    P_GetTransTblMfShohinNew = "その他" & vbTab & "なし" _
                                             & vbTab & vbTab & vbTab & "出精値引" & vbTab & "ネビキ" _
                                             & vbTab & "出精値引" & vbTab & "出精値引" _
                                             & vbTab & "0" & vbTab & "0" _
                                             & vbTab & "0" & vbTab & "0" _
                                             & vbTab & vbTab & "1" & vbTab & "0" _
                                             & vbTab & "1" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" _
                                             & vbTab & "0" _
                                             & vbTab & vbTab & vbTab & vbTab & "0" _
                                             & vbTab & vbTab & vbTab & vbTab & vbTab & "0"
                    Exit Function
                ElseIf IntTblTarget = 1 Then
                    ' Int applied to the numeric string gives a whole number that is compared with
                    ' the Case constants.
                    Select Case Int(InStrIndex)
                        Case 2000000001          '//自賠責保険料
                            P_GetTransTblMfShohinNew = "税金・保険" & vbTab _
                                                        & "なし" & vbTab _
                                                        & vbTab & vbTab _
                                                        & "自賠責保険料" & vbTab _
                                                        & "ジバイセキホケン" & vbTab _
                                                        & "自賠責保険料" & vbTab _
                                                        & "自賠責保険料" & vbTab _
                                                        & "0" & vbTab _
                                                        & "0" & vbTab & "0" & vbTab & "0" & vbTab & vbTab & "1" _
                                                        & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab _
                                                        & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" _
                                                        & vbTab & vbTab & vbTab & vbTab & "0" _
                                                        & vbTab & vbTab _
                                                        & vbTab & vbTab & vbTab _
                                                        & "0"
                        Case 2000000002          '//自動車税
                            P_GetTransTblMfShohinNew = "税金・保険" & vbTab _
                                                        & "なし" & vbTab _
                                                        & vbTab & vbTab _
                                                        & "自動車税" & vbTab _
                                                        & "ジドウシャゼイ" & vbTab _
                                                        & "自動車税" & vbTab _
                                                        & "自動車税" & vbTab _
                                                        & "0" & vbTab _
                                                        & "0" & vbTab & "0" & vbTab & "0" & vbTab & vbTab & "1" _
                                                        & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab _
                                                        & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" _
                                                        & vbTab & vbTab & vbTab & vbTab & "0" _
                                                        & vbTab & vbTab _
                                                        & vbTab & vbTab & vbTab _
                                                        & "0"
                        Case 2000000012          '//自動車重量税
                            P_GetTransTblMfShohinNew = "税金・保険" & vbTab _
                                                        & "なし" & vbTab _
                                                        & vbTab & vbTab _
                                                        & "自動車重量税" & vbTab _
                                                        & "ジドウジュウリョウゼイ" & vbTab _
                                                        & "自動車重量税" & vbTab _
                                                        & "自動車重量税" & vbTab _
                                                        & "0" & vbTab _
                                                        & "0" & vbTab & "0" & vbTab & "0" & vbTab & vbTab & "1" _
                                                        & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab _
                                                        & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" _
                                                        & vbTab & vbTab & vbTab & vbTab & "0" _
                                                        & vbTab & vbTab _
                                                        & vbTab & vbTab & vbTab _
                                                        & "0"
                    End Select
                    ' Reached for every reserved ID in TblMfShohin, whether or not a Case matched.
                    Exit Function
                End If
            End If
        End If

        '//外部データベース⇒PubDBDAT(JET-OLE DB)
        BlnProductOpen = False       '//M040204
        ' If the connection is already open, the caller's connection is used as is and is left
        ' open afterwards.
        If PubBlnOpenModeDataRo = False Then
            ' If the open fails, the user sees a message and the default result is returned.
            ' BlnProductOpen stays False, so nothing is closed later.
            If P_JetMdbOpenDataMDBRO(True) = False Then
                S_MsgBox("データベースOPENエラー" _
                       & vbCrLf & "処理を中止します。", "S", 1)
                Exit Function
            Else
                BlnProductOpen = True '//M040204
            End If
        End If

        ' The SELECT and FROM parts are built from MastTbl, so the query reads whichever table the
        ' target logic above chose.
        StrSqlFROM = "SELECT " & MastTbl & ".* "
        StrSqlWHERE = "FROM " & MastTbl & " "
        ' The ID goes into the SQL as a CInt value rather than the raw string. For example, "
        ' 00123 " becomes "WHERE IdKey = 123 ".
        StrBuff = "WHERE IdKey = " & CInt(InStrIndex) & " "

        StrSql = StrSqlFROM & StrSqlWHERE & StrBuff
        ' The command is bound to PubCnDatRo, which must be open by this point; the block above
        ' makes sure of that.
        MySqlComOle = New System.Data.OleDb.OleDbCommand(StrSql, PubCnDatRo)
        ' ExecuteReader runs outside the main Try, so a failing query goes back to the caller
        ' after the command and any connection opened by this call are released.
        Try
            MySqlRdrOle = MySqlComOle.ExecuteReader
        Catch
            MySqlComOle.Dispose()
            If BlnProductOpen = True Then S_JetMdbCloseDataMdbRO()
            Throw
        End Try
        Try
            ' Only the first row is read; IdKey is treated as giving at most one match.
            MySqlRdrOle.Read()
            ' With no matching row, the jump skips all formatting, and the default from the top of
            ' the function is returned.
            If MySqlRdrOle.HasRows = False Then GoTo P_GetTransTblMfShohin_EXIT
            Select Case InIntOutField
                Case 0    '//ID⇒全てのフィールド(薬品情報)
                    ' Joins 31 columns with tabs. Any tab inside a value is first turned into a
                    ' space, so that splitting on tabs always gives 31 fields in this order. A
                    ' DBNull column becomes an empty field.
                    P_GetTransTblMfShohinNew = MySqlRdrOle("Grp1").ToString.Replace(vbTab, Space(1)) _
                                                & vbTab & MySqlRdrOle("Grp2").ToString.Replace(vbTab, Space(1)) _
                                                & vbTab & MySqlRdrOle("Grp3").ToString.Replace(vbTab, Space(1)) _
                                                & vbTab & MySqlRdrOle("Grp4").ToString.Replace(vbTab, Space(1)) _
                                                & vbTab & MySqlRdrOle("HINMEI").ToString.Replace(vbTab, Space(1)) _
                                                & vbTab & MySqlRdrOle("HINMEI_KANA").ToString.Replace(vbTab, Space(1)) _
                                                & vbTab & MySqlRdrOle("HINMEI_HIDE").ToString.Replace(vbTab, Space(1)) _
                                                & vbTab & MySqlRdrOle("HINMEI_NOTE").ToString.Replace(vbTab, Space(1)) _
                                                & vbTab & MySqlRdrOle("PRICE").ToString.Replace(vbTab, Space(1)) _
                                                & vbTab & MySqlRdrOle("SP_PRICE1").ToString.Replace(vbTab, Space(1)) _
                                                & vbTab & MySqlRdrOle("SP_PRICE2").ToString.Replace(vbTab, Space(1)) _
                                                & vbTab & MySqlRdrOle("GENKA").ToString.Replace(vbTab, Space(1)) _
                                                & vbTab & MySqlRdrOle("UNIT_NM").ToString.Replace(vbTab, Space(1)) _
                                                & vbTab & MySqlRdrOle("MIN_UNIT").ToString.Replace(vbTab, Space(1)) _
                                                & vbTab & MySqlRdrOle("MAX_SHOSU").ToString.Replace(vbTab, Space(1)) _
                                                & vbTab & MySqlRdrOle("KazeiKbn").ToString.Replace(vbTab, Space(1)) _
                                                & vbTab & MySqlRdrOle("TaxHoho").ToString.Replace(vbTab, Space(1)) _
                                                & vbTab & MySqlRdrOle("TaxRitsu").ToString.Replace(vbTab, Space(1)) _
                                                & vbTab & MySqlRdrOle("ZikoKanriKbn").ToString.Replace(vbTab, Space(1)) _
                                                & vbTab & MySqlRdrOle("YobiNum1").ToString.Replace(vbTab, Space(1)) _
                                                & vbTab & MySqlRdrOle("YobiNum2").ToString.Replace(vbTab, Space(1)) _
                                                & vbTab & MySqlRdrOle("YobiNum3").ToString.Replace(vbTab, Space(1)) _
                                                & vbTab & MySqlRdrOle("YobiText1").ToString.Replace(vbTab, Space(1)) _
                                                & vbTab & MySqlRdrOle("YobiText2").ToString.Replace(vbTab, Space(1)) _
                                                & vbTab & MySqlRdrOle("YobiText3").ToString.Replace(vbTab, Space(1)) _
                                                & vbTab & MySqlRdrOle("SortId").ToString.Replace(vbTab, Space(1)) _
                                                & vbTab & MySqlRdrOle("CreateDay").ToString.Replace(vbTab, Space(1)) _
                                                & vbTab & MySqlRdrOle("CreateUser").ToString.Replace(vbTab, Space(1)) _
                                                & vbTab & MySqlRdrOle("UpdateDay").ToString.Replace(vbTab, Space(1)) _
                                                & vbTab & MySqlRdrOle("UpdateUser").ToString.Replace(vbTab, Space(1)) _
                                                & vbTab & MySqlRdrOle("DeleteFlg").ToString.Replace(vbTab, Space(1)) _
                                                & ""
                Case 1    '//ID⇒フィールド(非表示名称優先)
                    ' The hidden name wins when it is not blank after trimming. For example,
                    ' HINMEI_HIDE "  " with HINMEI "ABC " gives "ABC". Unlike the tab-joined
                    ' modes, this result is trimmed.
                    If Trim(MySqlRdrOle("HINMEI_HIDE").ToString & Space(1)) <> "" Then
                        P_GetTransTblMfShohinNew = Trim(MySqlRdrOle("HINMEI_HIDE").ToString & Space(1))
                    Else
                        P_GetTransTblMfShohinNew = Trim(MySqlRdrOle("HINMEI").ToString & Space(1))
                    End If
                ' Uses the same name preference as mode 1, but the name is not trimmed; only its
                ' tabs are replaced. The result is name, PRICE and GENKA, separated by tabs.
                Case 2    '//ID⇒フィールド(非表示名称.SRATU.GENKA)
                    If Trim(MySqlRdrOle("HINMEI_HIDE").ToString & Space(1)) <> "" Then
                        P_GetTransTblMfShohinNew = MySqlRdrOle("HINMEI_HIDE").ToString.Replace(vbTab, Space(1)) & vbTab
                    Else
                        P_GetTransTblMfShohinNew = MySqlRdrOle("HINMEI").ToString.Replace(vbTab, Space(1)) & vbTab
                    End If
                    P_GetTransTblMfShohinNew = P_GetTransTblMfShohinNew _
                                              & MySqlRdrOle("PRICE").ToString.Replace(vbTab, Space(1)) _
                                              & vbTab _
                                              & MySqlRdrOle("GENKA").ToString.Replace(vbTab, Space(1))
                ' This is mode 2 with MAX_SHOSU appended as a fourth tab-separated field.
                Case 3    '//ID⇒フィールド(非表示名称.SRATU.GENKA.最大処方数)
                    If Trim(MySqlRdrOle("HINMEI_HIDE").ToString & Space(1)) <> "" Then
                        P_GetTransTblMfShohinNew = MySqlRdrOle("HINMEI_HIDE").ToString.Replace(vbTab, Space(1)) & vbTab
                    Else
                        P_GetTransTblMfShohinNew = MySqlRdrOle("HINMEI").ToString.Replace(vbTab, Space(1)) & vbTab
                    End If
                    P_GetTransTblMfShohinNew = P_GetTransTblMfShohinNew _
                                              & MySqlRdrOle("PRICE").ToString.Replace(vbTab, Space(1)) _
                                              & vbTab _
                                              & MySqlRdrOle("GENKA").ToString.Replace(vbTab, Space(1)) _
                                              & vbTab _
                                              & MySqlRdrOle("MAX_SHOSU").ToString.Replace(vbTab, Space(1))
                ' ZikoKanriKbn is narrowed to "0" or "1". Any other value, including blank or
                ' DBNull, becomes "0".
                Case 4    '//ID⇒フィールド(自己管理区分.最大処方数)
                    If Trim(MySqlRdrOle("ZikoKanriKbn").ToString & Space(1)) = "0" _
                    Or Trim(MySqlRdrOle("ZikoKanriKbn").ToString & Space(1)) = "1" Then
                        P_GetTransTblMfShohinNew = Trim(MySqlRdrOle("ZikoKanriKbn").ToString & Space(1))
                    Else
                        P_GetTransTblMfShohinNew = "0"
                    End If
                    ' MAX_SHOSU is appended without tab replacement. For example, ZikoKanriKbn "2"
                    ' and MAX_SHOSU 5 give "0" & vbTab & "5".
                    P_GetTransTblMfShohinNew = P_GetTransTblMfShohinNew _
                                            & vbTab _
                                            & MySqlRdrOle("MAX_SHOSU").ToString
                ' Builds the mode 3 fields, then appends the normalized ZikoKanriKbn as a fifth
                ' field.
                Case 5    '//ID⇒フィールド(非表示名称.SRATU.GENKA.最大処方数.自己管理区分)
                    If Trim(MySqlRdrOle("HINMEI_HIDE").ToString & Space(1)) <> "" Then
                        P_GetTransTblMfShohinNew = MySqlRdrOle("HINMEI_HIDE").ToString.Replace(vbTab, Space(1)) & vbTab
                    Else
                        P_GetTransTblMfShohinNew = MySqlRdrOle("HINMEI").ToString.Replace(vbTab, Space(1)) & vbTab
                    End If
                    P_GetTransTblMfShohinNew = P_GetTransTblMfShohinNew _
                                              & MySqlRdrOle("PRICE").ToString.Replace(vbTab, Space(1)) _
                                              & vbTab _
                                              & MySqlRdrOle("GENKA").ToString.Replace(vbTab, Space(1)) _
                                              & vbTab _
                                              & MySqlRdrOle("MAX_SHOSU").ToString.Replace(vbTab, Space(1))
                    ' Uses the same "0"/"1" normalization as modes 4 and 6, so every mode reports
                    ' this flag the same way.
                    If Trim(MySqlRdrOle("ZikoKanriKbn").ToString & Space(1)) = "0" _
                    Or Trim(MySqlRdrOle("ZikoKanriKbn").ToString & Space(1)) = "1" Then
                        P_GetTransTblMfShohinNew = P_GetTransTblMfShohinNew _
                                                & vbTab _
                                                & Trim(MySqlRdrOle("ZikoKanriKbn").ToString & Space(1))
                    Else
                        P_GetTransTblMfShohinNew = P_GetTransTblMfShohinNew & vbTab & "0"
                    End If
                Case 6    '//ID⇒フィールド(自己管理区分)
                    If Trim(MySqlRdrOle("ZikoKanriKbn").ToString & Space(1)) = "0" _
                    Or Trim(MySqlRdrOle("ZikoKanriKbn").ToString & Space(1)) = "1" Then
                        P_GetTransTblMfShohinNew = Trim(MySqlRdrOle("ZikoKanriKbn").ToString & Space(1))
                    Else
                        P_GetTransTblMfShohinNew = "0"
                    End If
                Case 7    '//ID⇒フィールド(処方数)
                    ' A DBNull or text MAX_SHOSU converts to a non-numeric string, and the result
                    ' falls back to "0".
                    If IsNumeric(Trim(MySqlRdrOle("MAX_SHOSU").ToString & "")) = True Then
                        P_GetTransTblMfShohinNew = MySqlRdrOle("MAX_SHOSU").ToString
                    Else
                        P_GetTransTblMfShohinNew = "0"
                    End If
                ' Reaching this case means a row was found, so "1" replaces the "0" default. Any
                ' InIntOutField value without a Case here returns the empty default even when a
                ' row exists.
                Case 100   '//二重起動チェック
                    P_GetTransTblMfShohinNew = "1"
            End Select
' Jump target for the no-row exit. It sits inside the Try, so the cleanup below still runs.
P_GetTransTblMfShohin_EXIT:
        Catch MyEx As Exception
            ' A failure while formatting is shown to the user and not rethrown. The result keeps
            ' whatever the last complete assignment stored. In modes 2, 3 and 5, that can be just
            ' the name followed by a tab.
            S_MsgBox(MyEx.Message.ToString & vbCrLf & "P_GetTransTblMfShohin", "S", 1)
        End Try
        ' The reader is closed and the command disposed on every path that got past ExecuteReader,
        ' including the no-row path and the error path.
        MySqlRdrOle.Close()
        MySqlComOle.Dispose()

        '//外部データベース⇒PubDBAPP(JET-OLE DB)
        If BlnProductOpen = True Then        '//M040204
            S_JetMdbCloseDataMdbRO()
        End If

    End Function


End Module
