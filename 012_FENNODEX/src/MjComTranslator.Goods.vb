' Looks up one product record by its integer key and returns selected columns as a tab-separated
' string, or "" when nothing can be produced. The table is picked from the target-table argument,
' or from PubIntProductOfKind when that argument is 0. In full-row mode, keys of 2000000000 and
' above are answered from fixed rows, or refused, before any database access. Other requests read
' the row through the read-only connection PubCnDatRo, opening it here only if
' PubBlnOpenModeDataRo says it is closed, and closing it again only in that case.
Partial Module MjComTranslator

    '************************************************************************************************
    '*                      機能概要
    '*      引数    :   InIntIndex      変換元コード
    '*              :   InIntOutField   取得フィールド
    '*                                  0.全項目
    '*                                  1.品名のみ
    '*                                  2.品名 単価1 製造原価
    '*                                  3.品名 単価1 製造原価 入数
    '*                                  4.自己管理区分 入数
    '*                                  5.品名 単価1 製造原価 入数 自己管理区分
    '*                                  6.自己管理区分
    '*                                  7.品名 単価1 製造原価 入数 自己管理区分 の後に IdKey と BarCode も出力
    '*                                  8.7 と同じ (品名は HINMEI_HIDE(HINMEI))
    '*              :   InIntTargetTable
    '*                                  0.出荷区分で判断
    '*                                  1.TblMfShohin
    '*                                  2.TblMfShohinHan
    '*              :   OUT String      I/Oデータ変換文字列
    '*                                       "" : 変換出来ない場合
    '*                                              :タブ区切り文字列 
    '*      備考    :   なし
    '************************************************************************************************
    Public Function P_GetTransTblMfShohin(ByVal InIntIndex As Integer, _
                                           ByVal InIntOutField As Integer, _
                                           ByVal InIntTargetTable As Integer) As String


        'ローカル変数
        Dim BlnLocalOpen As Boolean

        Dim objCmd As OleDb.OleDbCommand
        Dim objRd As OleDb.OleDbDataReader

        Dim StrSQL As String
        Dim StrSELECT As String
        Dim StrFROM As String
        Dim StrWHERE As String
        Dim StrTableName As String

        ' Set to 1 for TblMfShohin or 2 for TblMfShohinHan; only the reserved-key handling in
        ' full-row mode reads it, while the query itself uses StrTableName.
        Dim IntTableMode As Integer

        ' Every early exit below returns this empty string, which callers get as the "cannot
        ' convert" result.
        P_GetTransTblMfShohin = ""

        ' If either check on the key fails, the function returns "" before any table is chosen or
        ' database call is made.
        If IsNumeric(Trim(CStr(InIntIndex) & Space(1))) = False Then
            Exit Function
        End If

        If P_CheckLongNumber(Trim(InIntIndex & "")) = False Then
            Exit Function
        End If

        ' 0 defers to the shipping kind; 1 forces TblMfShohin; 2 and any other value fall to Case
        ' Else and use TblMfShohinHan.
        Select Case InIntTargetTable
            Case 0
                ' Only PubIntProductOfKind = 2 selects the Han table; every other value, including
                ' 0, uses TblMfShohin.
                If PubIntProductOfKind = 2 Then
                    StrTableName = "TblMfShohinHan"
                    IntTableMode = 2
                Else
                    StrTableName = "TblMfShohin"
                    IntTableMode = 1
                End If
            Case 1
                StrTableName = "TblMfShohin"
                IntTableMode = 1
            Case Else
                StrTableName = "TblMfShohinHan"
                IntTableMode = 2
        End Select

        ' Reserved keys get special handling only in full-row mode (0); with any other output mode
        ' they go straight to the database lookup like ordinary keys.
        If InIntOutField = 0 Then
            If InIntIndex >= 2000000000 Then
                ' Key 2000000000 gets a fixed row under either table. Its group is "その他", its name
                ' columns hold "出精値引", and its numeric columns are mostly "0".
                If InIntIndex = 2000000000 Then
                    P_GetTransTblMfShohin = _
                                                "その他" & vbTab & "なし" & vbTab & vbTab & vbTab & _
                                                "出精値引" & vbTab & "ネビキ" & vbTab & "出精値引" & vbTab & _
                                                "出精値引" & vbTab & "0" & vbTab & "0" & vbTab & _
                                                "0" & vbTab & "0" & vbTab & vbTab & _
                                                "1" & vbTab & "0" & vbTab & "1" & vbTab & _
                                                "0" & vbTab & "0" & vbTab & "0" & vbTab & _
                                                "0" & vbTab & "0" & vbTab & "0" & vbTab & vbTab & _
                                                vbTab & vbTab & vbTab & "0" & vbTab & vbTab & vbTab & _
                                                vbTab & vbTab & "0"

                    Exit Function
                End If

                ' For TblMfShohin, every key above 2000000000 ends here without a query. For
                ' TblMfShohinHan, keys above 2000000000 fall through to the normal lookup.
                If IntTableMode = 1 Then
                    Select Case InIntIndex
                        Case 2000000001
                            P_GetTransTblMfShohin = _
                                                        "税金・保険" & vbTab & "なし" & vbTab & vbTab & vbTab & _
                                                        "自賠責保険料" & vbTab & "ジバイセキホケン" & vbTab & "自賠責保険料" & vbTab & _
                                                        "自賠責保険料" & vbTab & "0" & vbTab & "0" & vbTab & _
                                                        "0" & vbTab & "0" & vbTab & vbTab & _
                                                        "1" & vbTab & "0" & vbTab & "0" & vbTab & _
                                                        "0" & vbTab & "0" & vbTab & "0" & vbTab & _
                                                        "0" & vbTab & "0" & vbTab & "0" & vbTab & vbTab & _
                                                        vbTab & vbTab & vbTab & "0" & vbTab & vbTab & vbTab & _
                                                        vbTab & vbTab & "0"

                            Exit Function
                        Case 2000000002
                            P_GetTransTblMfShohin = _
                                                        "税金・保険" & vbTab & "なし" & vbTab & vbTab & vbTab & _
                                                        "自動車税" & vbTab & "ジドウシャゼイ" & vbTab & "自動車税" & vbTab & _
                                                        "自動車税" & vbTab & "0" & vbTab & "0" & vbTab & _
                                                        "0" & vbTab & "0" & vbTab & vbTab & _
                                                        "1" & vbTab & "0" & vbTab & "0" & vbTab & _
                                                        "0" & vbTab & "0" & vbTab & "0" & vbTab & _
                                                        "0" & vbTab & "0" & vbTab & "0" & vbTab & vbTab & _
                                                        vbTab & vbTab & vbTab & "0" & vbTab & vbTab & vbTab & _
                                                        vbTab & vbTab & "0"

                            Exit Function
                        ' These keys have an empty case body, so control reaches the Exit Function
                        ' after End Select and the result stays "".
                        Case 2000000003, 2000000004, 2000000005, 2000000006, 2000000007, 2000000008, 2000000009, 2000000010, 2000000011

                        Case 2000000012
                            P_GetTransTblMfShohin = _
                                                        "税金・保険" & vbTab & "なし" & vbTab & vbTab & vbTab & _
                                                        "自動車重量税" & vbTab & "ジドウジュウリョウゼイ" & vbTab & "自動車重量税" & vbTab & _
                                                        "自動車重量税" & vbTab & "0" & vbTab & "0" & vbTab & _
                                                        "0" & vbTab & "0" & vbTab & vbTab & _
                                                        "1" & vbTab & "0" & vbTab & "0" & vbTab & _
                                                        "0" & vbTab & "0" & vbTab & "0" & vbTab & _
                                                        "0" & vbTab & "0" & vbTab & "0" & vbTab & vbTab & _
                                                        vbTab & vbTab & vbTab & "0" & vbTab & vbTab & vbTab & _
                                                        vbTab & vbTab & "0"

                            Exit Function
                        ' An unlisted reserved key, e.g. 2000000050, also returns "" without
                        ' touching the database.
                        Case Else
                            Exit Function
                    End Select
                    Exit Function
                End If
            End If
        End If

        ' Records whether this call opened the connection, so that only a connection opened here
        ' is closed at the end and one held by the caller stays open.
        BlnLocalOpen = False


        ' PubBlnOpenModeDataRo false means the read-only data connection is not open yet.
        If PubBlnOpenModeDataRo = False Then

            ' When the open fails, the user is shown a stop message and the function returns ""
            ' without building the command.
            If P_JetMdbOpenDataMDBRO(True) = False Then
                Call S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                Exit Function
            End If
            BlnLocalOpen = True
        End If

        ' The key is an Integer and is concatenated directly into the SQL. All columns are
        ' selected so that every output mode can read its fields by name from the same reader.
        StrSELECT = "SELECT " & StrTableName & ".* "
        StrFROM = "FROM " & StrTableName & " "
        StrWHERE = "WHERE IdKey = " & InIntIndex & " "

        StrSQL = StrSELECT & StrFROM & StrWHERE

        ' PubCnDatRo must be open here, either from the caller or from the open just above.
        objCmd = New OleDb.OleDbCommand(StrSQL, PubCnDatRo)
        ' Set before the Try so that the cleanup after it can tell whether ExecuteReader ever
        ' returned a reader.
        objRd = Nothing

        Try
            objRd = objCmd.ExecuteReader()
            ' Only the first matching row is used. Any further rows with the same IdKey are
            ' ignored.
            objRd.Read()

            ' With no matching row the Select is skipped and the result stays "".
            If (objRd.HasRows = True) Then
                Select Case InIntOutField
                    ' Each column has embedded tabs turned into spaces so that the field count of
                    ' the row cannot shift. DBNull values come out as "" through ToString.
                    Case 0
                        '全項目 ただしタブは空白に置換
                        P_GetTransTblMfShohin = CStr(objRd.Item("Grp1").ToString.Replace(vbTab, Space(1))) & vbTab & _
                                                CStr(objRd.Item("Grp2").ToString.Replace(vbTab, Space(1))) & vbTab & _
                                                CStr(objRd.Item("Grp3").ToString.Replace(vbTab, Space(1))) & vbTab & _
                                                CStr(objRd.Item("Grp4").ToString.Replace(vbTab, Space(1))) & vbTab & _
                                                CStr(objRd.Item("HINMEI").ToString.Replace(vbTab, Space(1))) & vbTab & _
                                                CStr(objRd.Item("HINMEI_KANA").ToString.Replace(vbTab, Space(1))) & vbTab & _
                                                CStr(objRd.Item("HINMEI_HIDE").ToString.Replace(vbTab, Space(1))) & vbTab & _
                                                CStr(objRd.Item("HINMEI_NOTE").ToString.Replace(vbTab, Space(1))) & vbTab & _
                                                CStr(objRd.Item("PRICE").ToString.Replace(vbTab, Space(1))) & vbTab & _
                                                CStr(objRd.Item("SP_PRICE1").ToString.Replace(vbTab, Space(1))) & vbTab & _
                                                CStr(objRd.Item("SP_PRICE2").ToString.Replace(vbTab, Space(1))) & vbTab & _
                                                CStr(objRd.Item("GENKA").ToString.Replace(vbTab, Space(1))) & vbTab & _
                                                CStr(objRd.Item("UNIT_NM").ToString.Replace(vbTab, Space(1))) & vbTab & _
                                                CStr(objRd.Item("MIN_UNIT").ToString.Replace(vbTab, Space(1))) & vbTab & _
                                                CStr(objRd.Item("MAX_SHOSU").ToString.Replace(vbTab, Space(1))) & vbTab & _
                                                CStr(objRd.Item("KazeiKbn").ToString.Replace(vbTab, Space(1))) & vbTab & _
                                                CStr(objRd.Item("TaxHoho").ToString.Replace(vbTab, Space(1))) & vbTab & _
                                                CStr(objRd.Item("TaxRitsu").ToString.Replace(vbTab, Space(1))) & vbTab & _
                                                CStr(objRd.Item("ZikoKanriKbn").ToString.Replace(vbTab, Space(1))) & vbTab & _
                                                CStr(objRd.Item("YobiNum1").ToString.Replace(vbTab, Space(1))) & vbTab & _
                                                CStr(objRd.Item("YobiNum2").ToString.Replace(vbTab, Space(1))) & vbTab & _
                                                CStr(objRd.Item("YobiNum3").ToString.Replace(vbTab, Space(1))) & vbTab & _
                                                CStr(objRd.Item("YobiText1").ToString.Replace(vbTab, Space(1))) & vbTab & _
                                                CStr(objRd.Item("YobiText2").ToString.Replace(vbTab, Space(1))) & vbTab & _
                                                CStr(objRd.Item("YobiText3").ToString.Replace(vbTab, Space(1))) & vbTab & _
                                                CStr(objRd.Item("SortId").ToString.Replace(vbTab, Space(1))) & vbTab & _
                                                CStr(objRd.Item("CreateDay").ToString.Replace(vbTab, Space(1))) & vbTab & _
                                                CStr(objRd.Item("CreateUser").ToString.Replace(vbTab, Space(1))) & vbTab & _
                                                CStr(objRd.Item("UpdateDay").ToString.Replace(vbTab, Space(1))) & vbTab & _
                                                CStr(objRd.Item("UpdateUser").ToString.Replace(vbTab, Space(1))) & vbTab & _
                                                CStr(objRd.Item("DeleteFlg").ToString.Replace(vbTab, Space(1))) & _
                                                ""

                    Case 1
                        '品名のみ
                        If Trim(CStr(objRd.Item("HINMEI_HIDE").ToString & Space(1))) <> "" Then
                            P_GetTransTblMfShohin = Trim(CStr(objRd.Item("HINMEI_HIDE").ToString & Space(1)))
                        Else
                            P_GetTransTblMfShohin = Trim(CStr(objRd.Item("HINMEI").ToString & Space(1)))
                        End If
                    Case 2
                        '品名 単価1 製造原価
                        If Trim(CStr(objRd.Item("HINMEI_HIDE").ToString & Space(1))) <> "" Then
                            ' The same HINMEI_HIDE-over-HINMEI preference as mode 1 applies, but
                            ' the value is not trimmed and it is followed by a tab separator.
                            P_GetTransTblMfShohin = objRd.Item("HINMEI_HIDE").ToString.Replace(vbTab, Space(1)) & vbTab
                        Else
                            P_GetTransTblMfShohin = objRd.Item("HINMEI").ToString.Replace(vbTab, Space(1)) & vbTab
                        End If
                        ' The result has three fields: name, PRICE and GENKA, e.g.
                        ' "Bolt\t120\t80".
                        P_GetTransTblMfShohin = P_GetTransTblMfShohin & _
                                                objRd.Item("PRICE").ToString.Replace(vbTab, Space(1)) & vbTab & _
                                                objRd.Item("GENKA").ToString.Replace(vbTab, Space(1))
                    Case 3
                        '品名 単価1 製造原価　入数
                        If Trim(CStr(objRd.Item("HINMEI_HIDE").ToString & Space(1))) <> "" Then
                            P_GetTransTblMfShohin = objRd.Item("HINMEI_HIDE").ToString.Replace(vbTab, Space(1)) & vbTab
                        Else
                            P_GetTransTblMfShohin = objRd.Item("HINMEI").ToString.Replace(vbTab, Space(1)) & vbTab
                        End If
                        ' Mode 3 is mode 2 with MAX_SHOSU added as a fourth field.
                        P_GetTransTblMfShohin = P_GetTransTblMfShohin & _
                                                objRd.Item("PRICE").ToString.Replace(vbTab, Space(1)) & vbTab & _
                                                objRd.Item("GENKA").ToString.Replace(vbTab, Space(1)) & vbTab & _
                                                objRd.Item("MAX_SHOSU").ToString.Replace(vbTab, Space(1))
                    Case 4
                        '自己管理区分　入数
                        If Trim(CStr(objRd.Item("ZikoKanriKbn").ToString & Space(1))) = "0" Or Trim(CStr(objRd.Item("ZikoKanriKbn").ToString & Space(1))) = "1" Then
                            P_GetTransTblMfShohin = Trim(CStr(objRd.Item("ZikoKanriKbn").ToString & Space(1)))
                        Else
                            P_GetTransTblMfShohin = "0"
                        End If
                        ' MAX_SHOSU is appended as raw text; unlike the other modes, tabs in it
                        ' are not replaced.
                        P_GetTransTblMfShohin = P_GetTransTblMfShohin & vbTab & _
                                                objRd.Item("MAX_SHOSU").ToString
                    Case 5
                        '品名 単価1 製造原価　入数　自己管理区分
                        If Trim(CStr(objRd.Item("HINMEI_HIDE").ToString & Space(1))) <> "" Then
                            P_GetTransTblMfShohin = objRd.Item("HINMEI_HIDE").ToString.Replace(vbTab, Space(1)) & vbTab
                        Else
                            P_GetTransTblMfShohin = objRd.Item("HINMEI").ToString.Replace(vbTab, Space(1)) & vbTab
                        End If
                        P_GetTransTblMfShohin = P_GetTransTblMfShohin & _
                                                objRd.Item("PRICE").ToString.Replace(vbTab, Space(1)) & vbTab & _
                                                objRd.Item("GENKA").ToString.Replace(vbTab, Space(1)) & vbTab & _
                                                objRd.Item("MAX_SHOSU").ToString.Replace(vbTab, Space(1))
                        ' Mode 5 is mode 3 with the normalised ZikoKanriKbn added as a fifth
                        ' field, which gives five fields in all.
                        If Trim(CStr(objRd.Item("ZikoKanriKbn").ToString & Space(1))) = "0" Or Trim(CStr(objRd.Item("ZikoKanriKbn").ToString & Space(1))) = "1" Then
                            P_GetTransTblMfShohin = P_GetTransTblMfShohin & vbTab & Trim(CStr(objRd.Item("ZikoKanriKbn").ToString & Space(1)))
                        Else
                            P_GetTransTblMfShohin = P_GetTransTblMfShohin & vbTab & "0"
                        End If
                    Case 6
                        '自己管理区分
                        If Trim(CStr(objRd.Item("ZikoKanriKbn").ToString & Space(1))) = "0" Or Trim(CStr(objRd.Item("ZikoKanriKbn").ToString & Space(1))) = "1" Then
                            P_GetTransTblMfShohin = Trim(CStr(objRd.Item("ZikoKanriKbn").ToString & Space(1)))
                        Else
                            P_GetTransTblMfShohin = "0"
                        End If
                    ' Mode 7 produces seven fields: name, PRICE, GENKA, MAX_SHOSU, the normalised
                    ' ZikoKanriKbn, IdKey and BarCode. IdKey and BarCode are trimmed but tabs in
                    ' them are not replaced.
                    Case 7
                        '品名 単価1 製造原価 入数 自己管理区分の後に IdKey と BarCode も出力
                        If Trim(CStr(objRd.Item("HINMEI_HIDE").ToString & Space(1))) <> "" Then
                            P_GetTransTblMfShohin = objRd.Item("HINMEI_HIDE").ToString.Replace(vbTab, Space(1)) & vbTab
                        Else
                            P_GetTransTblMfShohin = objRd.Item("HINMEI").ToString.Replace(vbTab, Space(1)) & vbTab
                        End If
                        P_GetTransTblMfShohin = P_GetTransTblMfShohin & _
                                                objRd.Item("PRICE").ToString.Replace(vbTab, Space(1)) & vbTab & _
                                                objRd.Item("GENKA").ToString.Replace(vbTab, Space(1)) & vbTab & _
                                                objRd.Item("MAX_SHOSU").ToString.Replace(vbTab, Space(1))
                        If Trim(CStr(objRd.Item("ZikoKanriKbn").ToString & Space(1))) = "0" Or Trim(CStr(objRd.Item("ZikoKanriKbn").ToString & Space(1))) = "1" Then
                            P_GetTransTblMfShohin = P_GetTransTblMfShohin & vbTab & Trim(CStr(objRd.Item("ZikoKanriKbn").ToString & Space(1)))
                        Else
                            P_GetTransTblMfShohin = P_GetTransTblMfShohin & vbTab & "0"
                        End If
                        P_GetTransTblMfShohin = P_GetTransTblMfShohin & vbTab & Trim(objRd.Item("IdKey").ToString & "")
                        P_GetTransTblMfShohin = P_GetTransTblMfShohin & vbTab & Trim(objRd.Item("BarCode").ToString & "")
                    ' This case is empty on purpose, so mode 8 passes through the Select unchanged
                    ' and is built by the block that follows it.
                    Case 8
                End Select
                ' Mode 8 has the same seven fields as mode 7; only the name field is formed
                ' differently.
                If InIntOutField = 8 Then
                    If Trim(objRd.Item("HINMEI_HIDE").ToString & "") <> "" Then
                        ' Trimmed values are compared, so names that differ only by leading or
                        ' trailing spaces count as equal. In that case only HINMEI_HIDE is
                        ' written.
                        If Trim(objRd.Item("HINMEI_HIDE").ToString & "") = Trim(objRd.Item("HINMEI").ToString & "") Then
                            P_GetTransTblMfShohin = objRd.Item("HINMEI_HIDE").ToString.Replace(vbTab, Space(1)) & vbTab
                        Else
                            ' When the names differ, e.g. HINMEI_HIDE "Kit A" and HINMEI "Part
                            ' 12", the name field becomes "Kit A(Part 12)".
                            P_GetTransTblMfShohin = objRd.Item("HINMEI_HIDE").ToString.Replace(vbTab, Space(1)) & "(" & objRd.Item("HINMEI").ToString.Replace(vbTab, Space(1)) & ")" & vbTab
                        End If
                    Else
                        ' An empty HINMEI_HIDE falls back to HINMEI alone, with no brackets.
                        P_GetTransTblMfShohin = objRd.Item("HINMEI").ToString.Replace(vbTab, Space(1)) & vbTab
                    End If
                    P_GetTransTblMfShohin = P_GetTransTblMfShohin & _
                                            objRd.Item("PRICE").ToString.Replace(vbTab, Space(1)) & vbTab & _
                                            objRd.Item("GENKA").ToString.Replace(vbTab, Space(1)) & vbTab & _
                                            objRd.Item("MAX_SHOSU").ToString.Replace(vbTab, Space(1))
                    ' The same 0/1 normalisation as the other modes, so a DBNull or out-of-range
                    ' ZikoKanriKbn is written as "0".
                    If Trim(CStr(objRd.Item("ZikoKanriKbn").ToString & Space(1))) = "0" Or Trim(CStr(objRd.Item("ZikoKanriKbn").ToString & Space(1))) = "1" Then
                        P_GetTransTblMfShohin = P_GetTransTblMfShohin & vbTab & Trim(CStr(objRd.Item("ZikoKanriKbn").ToString & Space(1)))
                    Else
                        P_GetTransTblMfShohin = P_GetTransTblMfShohin & vbTab & "0"
                    End If
                    P_GetTransTblMfShohin = P_GetTransTblMfShohin & vbTab & Trim(objRd.Item("IdKey").ToString & "")
                    P_GetTransTblMfShohin = P_GetTransTblMfShohin & vbTab & Trim(objRd.Item("BarCode").ToString & "")
                End If
            End If

        Catch ex As Exception
            ' Any failure while reading is reported to the user with this function's name, and is
            ' not rethrown.
            Call S_MsgBox(ex.Message.ToString & vbCrLf & "P_GetTransTblMfShohin", "S", 1)

        End Try

        ' The reader is Nothing when ExecuteReader itself threw. Closing it here releases it
        ' before the connection may be closed below.
        If objRd IsNot Nothing Then
            objRd.Close()
        End If

        objCmd.Dispose()

        ' The connection is closed only when this call opened it, which leaves the caller's open
        ' state as it was on entry.
        If BlnLocalOpen = True Then
            Call S_JetMdbCloseDataMdbRO()
        End If


    End Function

End Module
