' Looks up one product record in the product master tables and returns the chosen columns as a
' single tab-separated string, found either by numeric key or by barcode. Both functions follow
' the same path: pick TblMfShohin or TblMfShohinHan from the target argument or
' PubIntProductOfKind, open the shared read-only connection PubCnDatRo only if it is not already
' open, read the first row, format it by InIntOutField, then close what they opened. An empty
' string is returned for blank input, no matching row, an unlisted output code or an open failure,
' so callers must treat "" as "not found".
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Module MjComTranslator


    ''' <summary>
    ''' Finds a product by its numeric IdKey, or answers some fixed codes at or above 2000000000
    ''' from built-in strings without a query. InIntOutField selects the layout: 0 gives all 31
    ''' master columns, 1 only the display name, and 2 to 6 short tab-separated sets. Any other
    ''' value yields "" even when the row exists.
    ''' </summary>
    Public Function P_GetTransTblMfShohinNew _
        (ByVal InStrIndex As String, _
         ByVal InIntOutField As Integer, _
         ByVal InIntTargetTable As Integer) As String

        '機 能  コード 変換処理
        '
        '引 数  InstrIndex      IN   1:号口
        '       IntGetField     IN   Table Field No
        '               0           Table All Field
        '       IntTargetTable  IN   対象テーブル選択
        '               0           Ini参照

        '       1 or else   倉庫

        '               2           販売

        '戻り値   変換文字

        Dim BlnCloseOpen As Boolean
        Dim MCom As OleDbCommand
        Dim MDr As OleDbDataReader

        Dim StrRet As String

        Dim StrSql As String
        Dim StrWhere As String
        Dim StrFrom As String
        Dim StrTable As String

        Dim IntTblNo As Integer

        StrRet = ""
        ' A space is appended before trimming so a Nothing or blank index becomes "" and fails
        ' IsNumeric, which sends the call straight to P_Exit with "".
        If Not IsNumeric(Trim(InStrIndex + Space(1))) Then GoTo P_Exit
        ' 入力全角チェック

        If P_CheckLongNumber(Trim(InStrIndex & "")) = False Then GoTo P_Exit
        ' 8桁入力チェック
        InStrIndex = Trim(InStrIndex & "")


        ' Target 0 defers to PubIntProductOfKind, where 2 selects TblMfShohinHan and any other
        ' value TblMfShohin. An explicit 1 selects TblMfShohin and every other non-zero value, for
        ' example 5, selects TblMfShohinHan. IntTblNo records the choice so the fixed-code branch
        ' can test it.
        If InIntTargetTable = 0 Then
            If PubIntProductOfKind = 2 Then
                StrTable = "TblMfShohinHan"
                IntTblNo = 2
            Else
                StrTable = "TblMfShohin"
                IntTblNo = 1
            End If
        Else
            If InIntTargetTable = 1 Then
                StrTable = "TblMfShohin"
                IntTblNo = 1
            Else
                StrTable = "TblMfShohinHan"
                IntTblNo = 2
            End If
        End If

        '固定コード
        If InIntOutField = 0 AndAlso CInt(InStrIndex) >= 2000000000 Then
            ' Exactly 2000000000 returns its built-in record for either table. The string has 31
            ' tab-separated fields in the same order as the Case 0 query result, so callers can
            ' split both kinds of answer the same way. For example, field 14 lines up with
            ' MIN_UNIT and holds "1".
            If CInt(InStrIndex) = 2000000000 Then
                'その他
                StrRet = "その他" & vbTab & "なし" & vbTab & "" & vbTab & "" & vbTab & "出精値引" & vbTab & "ネビキ" & vbTab & "出精値引" & vbTab & "出精値引" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "" & vbTab & "1" & vbTab & "0" & vbTab & "1" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "" & vbTab & "" & vbTab & "" & vbTab & "0" & vbTab & "" & vbTab & "" & vbTab & "" & vbTab & "" & vbTab & "0"
                GoTo P_Exit
            Else
                ' Only TblMfShohin has built-in codes above 2000000000. For TblMfShohinHan these
                ' keys fall through and are looked up in the database like any other key.
                If IntTblNo = 1 Then
                    ' Int of the string gives a Double, and it compares equal to the integer Case
                    ' values, so "2000000002" matches the second case.
                    Select Case Int(InStrIndex)
                        Case 2000000001     '自賠責保険料
                            ' Same 31-field layout as the Case 0 query result. Field 16, in the
                            ' KazeiKbn position, is "0" here, while the 2000000000 record has "1"
                            ' there.
                            StrRet = "税金・保険" & vbTab & "なし" & vbTab & "" & vbTab & "" & vbTab & "自賠責保険料" & vbTab & "ジバイセキホケン" & vbTab & "自賠責保険料" & vbTab & "自賠責保険料" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "" & vbTab & "1" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "" & vbTab & "" & vbTab & "" & vbTab & "0" & vbTab & "" & vbTab & "" & vbTab & "" & vbTab & "" & vbTab & "0"
                        Case 2000000002     '自動車税
                            StrRet = "税金・保険" & vbTab & "なし" & vbTab & "" & vbTab & "" & vbTab & "自動車税" & vbTab & "ジドウシャゼイ" & vbTab & "自動車税" & vbTab & "自動車税" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "" & vbTab & "1" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "" & vbTab & "" & vbTab & "" & vbTab & "0" & vbTab & "" & vbTab & "" & vbTab & "" & vbTab & "" & vbTab & "0"
                        Case 2000000012     '自動車重量税
                            StrRet = "税金・保険" & vbTab & "なし" & vbTab & "" & vbTab & "" & vbTab & "自動車重量税" & vbTab & "ジドウジュウリョウゼイ" & vbTab & "自動車重量税" & vbTab & "自動車重量税" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "" & vbTab & "1" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "" & vbTab & "" & vbTab & "" & vbTab & "0" & vbTab & "" & vbTab & "" & vbTab & "" & vbTab & "" & vbTab & "0"
                    End Select
                    ' Any other key at or above 2000000000 against TblMfShohin, for example
                    ' 2000000003, leaves StrRet as "" and exits without querying.
                    GoTo P_Exit
                End If
            End If
        End If

        ' This flag records whether this call opened the read-only connection. Only then is the
        ' connection closed at the end, so a connection the caller already had open stays open.
        BlnCloseOpen = False

        If PubBlnOpenModeDataRo = False Then
            ' If the open fails, a message is shown and the function returns "". No reader exists
            ' yet, so there is nothing to release.
            If P_JetMdbOpenDataMDBRO() = False Then
                Call S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                GoTo P_Exit
            Else
                BlnCloseOpen = True
            End If
        End If

        '抽出要素
        StrFrom = "SELECT " & StrTable & ".* "
        StrSql = "FROM " & StrTable & " "
        ' Converting through CInt and back to text normalises the key, so "00001234" becomes 1234.
        ' It also puts only a bare number into the SQL text, so no quoting is needed.
        StrWhere = "WHERE IdKey = " & CStr(CInt(InStrIndex)) & " "
        StrSql = StrFrom & StrSql & StrWhere

        ' The command runs on the shared read-only connection PubCnDatRo, which must be open at
        ' this point. The block above makes sure of that.
        MCom = New OleDbCommand(StrSql, PubCnDatRo)
        MDr = MCom.ExecuteReader

        Try
            ' The result of Read is not tested. HasRows decides whether a record exists, and only
            ' the first row returned is ever used.
            MDr.Read()
            If MDr.HasRows = True Then
                Select Case InIntOutField
                    ' Every column has its tabs turned into spaces so the joined result keeps
                    ' exactly 31 fields for a tab split. A null column becomes an empty field,
                    ' because DBNull.ToString returns "".
                    Case 0
                        '全体
                        StrRet = _
                             MDr("Grp1").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("Grp2").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("Grp3").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("Grp4").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("HINMEI").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("HINMEI_KANA").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("HINMEI_HIDE").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("HINMEI_NOTE").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("PRICE").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("SP_PRICE1").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("SP_PRICE2").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("GENKA").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("UNIT_NM").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("MIN_UNIT").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("MAX_SHOSU").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("KazeiKbn").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("TaxHoho").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("TaxRitsu").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("ZikoKanriKbn").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("YobiNum1").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("YobiNum2").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("YobiNum3").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("YobiText1").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("YobiText2").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("YobiText3").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("SortId").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("CreateDay").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("CreateUser").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("UpdateDay").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("UpdateUser").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("DeleteFlg").ToString.Replace(vbTab, Space(1)) & _
                             ""

                    Case 1  '商品名称
                        ' The hidden or alternative name HINMEI_HIDE wins whenever it is non-blank
                        ' after trimming; otherwise HINMEI is used. Here the name is trimmed but
                        ' its tabs are left in place.
                        If Trim(MDr("HINMEI_HIDE").ToString & Space(1)) <> "" Then
                            StrRet = Trim(MDr("HINMEI_HIDE").ToString & Space(1))
                        Else
                            StrRet = Trim(MDr("HINMEI").ToString & Space(1))
                        End If

                    ' Three fields: name (HINMEI_HIDE preferred over HINMEI), PRICE and GENKA. The
                    ' trailing tab added after the name is what separates it from PRICE.
                    Case 2

                        '再度アクセラ
                        '値段セット
                        If Trim(MDr("HINMEI_HIDE").ToString & Space(1)) <> "" Then
                            StrRet = MDr("HINMEI_HIDE").ToString.Replace(vbTab, Space(1)) & vbTab
                        Else
                            StrRet = MDr("HINMEI").ToString.Replace(vbTab, Space(1)) & vbTab
                        End If

                        StrRet = StrRet & MDr("PRICE").ToString.Replace(vbTab, Space(1)) & vbTab
                        StrRet = StrRet & MDr("GENKA").ToString.Replace(vbTab, Space(1))
                    ' Four fields: the name chosen as in Case 2, then PRICE, GENKA and MAX_SHOSU.
                    Case 3          '商品アクセラーセット用

                        '値段セット
                        If Trim(MDr("HINMEI_HIDE").ToString & Space(1)) <> "" Then
                            StrRet = MDr("HINMEI_HIDE").ToString.Replace(vbTab, Space(1)) & vbTab
                        Else
                            StrRet = MDr("HINMEI").ToString.Replace(vbTab, Space(1)) & vbTab
                        End If

                        StrRet = _
                            StrRet & _
                            MDr("PRICE").ToString.Replace(vbTab, Space(1)) & vbTab & _
                            MDr("GENKA").ToString.Replace(vbTab, Space(1)) & vbTab & _
                            MDr("MAX_SHOSU").ToString.Replace(vbTab, Space(1))


                    Case 4
                        ' ZikoKanriKbn is passed through only when it trims to "0" or "1". Any
                        ' other value, such as "2", a blank or a null, is reported as "0", so
                        ' callers see only those two values.
                        If Trim(MDr("ZikoKanriKbn").ToString & Space(1)) = "0" Or _
                            Trim(MDr("ZikoKanriKbn").ToString & Space(1)) = "1" Then
                            StrRet = Trim(MDr("ZikoKanriKbn").ToString & Space(1))
                        Else
                            StrRet = "0"
                        End If

                        ' MAX_SHOSU is appended as stored, without the tab replacement used
                        ' elsewhere, giving "flag<TAB>MAX_SHOSU".
                        StrRet = _
                            StrRet & vbTab & _
                            MDr("MAX_SHOSU").ToString

                    ' Five fields: the Case 3 set followed by the ZikoKanriKbn flag normalised to
                    ' "0" or "1" as in Case 4.
                    Case 5

                        '値段セット
                        If Trim(MDr("HINMEI_HIDE").ToString & Space(1)) <> "" Then
                            StrRet = MDr("HINMEI_HIDE").ToString.Replace(vbTab, Space(1)) & vbTab
                        Else
                            StrRet = MDr("HINMEI").ToString.Replace(vbTab, Space(1)) & vbTab
                        End If

                        StrRet = _
                            StrRet & _
                            MDr("PRICE").ToString.Replace(vbTab, Space(1)) & vbTab & _
                            MDr("GENKA").ToString.Replace(vbTab, Space(1)) & vbTab & _
                            MDr("MAX_SHOSU").ToString.Replace(vbTab, Space(1))


                        If Trim(MDr("ZikoKanriKbn").ToString & Space(1)) = "0" Or _
                            Trim(MDr("ZikoKanriKbn").ToString & Space(1)) = "1" Then
                            StrRet = StrRet & vbTab & Trim(MDr("ZikoKanriKbn").ToString & Space(1))
                        Else
                            StrRet = StrRet & vbTab & "0"
                        End If

                    ' Returns only the normalised flag. For example, a stored " 1 " gives "1" and
                    ' a null gives "0".
                    Case 6

                        '自己管理区分
                        If Trim(MDr("ZikoKanriKbn").ToString & Space(1)) = "0" Or _
                            Trim(MDr("ZikoKanriKbn").ToString & Space(1)) = "1" Then
                            StrRet = Trim(MDr("ZikoKanriKbn").ToString & Space(1))
                        Else
                            StrRet = "0"
                        End If

                End Select

            End If

        Catch ex As Exception
            ' Any error while reading or formatting is shown in a message box and swallowed. The
            ' function then continues to the cleanup below and returns whatever StrRet held, often
            ' "".
            Call S_MsgBox(ex.Message.ToString & vbCrLf & "P_GetTransTblMfShohin", "S", 1)
        End Try

        ' The reader must be closed before the connection can be closed or reused by the next
        ' lookup on PubCnDatRo.
        MDr.Close()
        MCom.Dispose()

        ' Closes the read-only connection only when this call opened it; see BlnCloseOpen.
        If BlnCloseOpen = True Then S_JetMdbCloseDataMdbRO()

' Every GoTo to this label happens before a reader is created, so jumping here skips no cleanup.
P_Exit:
        Return StrRet

    End Function

    ''' <summary>
    ''' Finds a product by barcode text rather than by key. It uses the same table choice and output
    ''' layouts as P_GetTransTblMfShohinNew, with three differences: it has no numeric check and no
    ''' built-in codes, its Case 0 adds IdKey as a 32nd field, and it has an extra Case 7 that also
    ''' returns IdKey and BarCode.
    ''' </summary>
    Public Function P_GetTransTblMfShohinFrmBarCode _
         (ByVal InStrBarCode As String, _
         ByVal InIntOutField As Integer, _
         ByVal InIntTargetTable As Integer) As String

        '機 能  コード 変換処理
        '
        '引 数  InstrBarCode      IN   1:号口
        '       IntGetField     IN   Table Field No
        '               0           Table All Field
        '       IntTargetTable  IN   対象テーブル選択
        '               0           Ini参照
        '               1           他店
        '               2           販売

        '戻り値   変換文字

        Dim BlnCloseOpen As Boolean
        Dim MCom As OleDbCommand
        Dim MDr As OleDbDataReader

        Dim StrRet As String
        Dim StrTable As String
        Dim StrSql As String
        Dim StrWhere As String
        Dim StrFrom As String
        Dim StrOrder As String

        Dim IntTblNo As Integer

        StrRet = ""

        ' A Nothing or blank barcode returns "" at once. Unlike the key lookup, the barcode may
        ' contain any characters.
        If Trim(InStrBarCode & "") = "" Then GoTo P_Exit

        ' Same selection rule as the key lookup: 0 follows PubIntProductOfKind, 1 selects
        ' TblMfShohin, and any other value selects TblMfShohinHan.
        If InIntTargetTable = 0 Then
            If PubIntProductOfKind = 2 Then
                StrTable = "TblMfShohinHan"
                IntTblNo = 2
            Else
                StrTable = "TblMfShohin"
                IntTblNo = 1
            End If
        Else
            If InIntTargetTable = 1 Then
                StrTable = "TblMfShohin"
                IntTblNo = 1
            Else
                StrTable = "TblMfShohinHan"
                IntTblNo = 2
            End If
        End If

        ' Tracks whether this call opened PubCnDatRo, so that only a connection it opened is
        ' closed at the end.
        BlnCloseOpen = False

        If PubBlnOpenModeDataRo = False Then
            If P_JetMdbOpenDataMDBRO() = False Then
                Call S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                GoTo P_Exit
            Else
                BlnCloseOpen = True
            End If
        End If

        '抽出要素
        StrFrom = "SELECT " & StrTable & ".* "
        StrSql = "FROM " & StrTable & " "
        ' Single quotes are doubled so a barcode such as 12'34 stays inside the SQL string
        ' literal. The first attempt counts only rows whose DeleteFlg is '0'.
        StrWhere = "WHERE (BarCode = '" & Trim(InStrBarCode & "").Replace("'", "''") & "') AND (DeleteFlg='0') "
        ' If P_GetRecCount finds no such row, the DeleteFlg test is dropped. For example, a
        ' barcode that exists only with DeleteFlg '1' still returns that record instead of "".
        If P_GetRecCount(StrTable, StrWhere) <= 0 Then
            '1000：同じバーコードデータが無い場合は、削除 対象外にする
            StrWhere = "WHERE (BarCode = '" & Trim(InStrBarCode & "").Replace("'", "''") & "') "
        End If
        ' Several rows may share a barcode. Sorting IdKey descending makes the first row read the
        ' one with the highest key, so with keys 15 and 42 the record with 42 is used.
        StrOrder = "ORDER BY IdKey DESC;"
        StrSql = StrFrom & StrSql & StrWhere & StrOrder

        MCom = New OleDbCommand(StrSql, PubCnDatRo)
        MDr = MCom.ExecuteReader

        Try
            ' As in the key lookup, only the first row is used, and HasRows rather than the result
            ' of Read decides whether anything was found.
            MDr.Read()
            If MDr.HasRows = True Then
                Select Case InIntOutField
                    ' Same 31 columns as the key lookup plus IdKey as a 32nd field, so callers
                    ' splitting this result must expect one more field.
                    Case 0
                        '全体
                        StrRet = _
                             MDr("Grp1").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("Grp2").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("Grp3").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("Grp4").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("HINMEI").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("HINMEI_KANA").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("HINMEI_HIDE").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("HINMEI_NOTE").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("PRICE").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("SP_PRICE1").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("SP_PRICE2").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("GENKA").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("UNIT_NM").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("MIN_UNIT").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("MAX_SHOSU").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("KazeiKbn").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("TaxHoho").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("TaxRitsu").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("ZikoKanriKbn").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("YobiNum1").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("YobiNum2").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("YobiNum3").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("YobiText1").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("YobiText2").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("YobiText3").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("SortId").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("CreateDay").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("CreateUser").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("UpdateDay").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("UpdateUser").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("DeleteFlg").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             MDr("IdKey").ToString.Replace(vbTab, Space(1)) & _
                             ""

                    ' HINMEI_HIDE is preferred over HINMEI when it is non-blank after trimming.
                    Case 1  '商品名称
                        If Trim(MDr("HINMEI_HIDE").ToString & Space(1)) <> "" Then
                            StrRet = Trim(MDr("HINMEI_HIDE").ToString & Space(1))
                        Else
                            StrRet = Trim(MDr("HINMEI").ToString & Space(1))
                        End If

                    ' Returns name, PRICE and GENKA, with tabs inside the values changed to
                    ' spaces.
                    Case 2

                        '再度アクセラ
                        '値段セット
                        If Trim(MDr("HINMEI_HIDE").ToString & Space(1)) <> "" Then
                            StrRet = MDr("HINMEI_HIDE").ToString.Replace(vbTab, Space(1)) & vbTab
                        Else
                            StrRet = MDr("HINMEI").ToString.Replace(vbTab, Space(1)) & vbTab
                        End If

                        StrRet = StrRet & MDr("PRICE").ToString.Replace(vbTab, Space(1)) & vbTab
                        StrRet = StrRet & MDr("GENKA").ToString.Replace(vbTab, Space(1))
                    ' Returns name, PRICE, GENKA and MAX_SHOSU.
                    Case 3          '商品アクセラーセット用

                        '値段セット
                        If Trim(MDr("HINMEI_HIDE").ToString & Space(1)) <> "" Then
                            StrRet = MDr("HINMEI_HIDE").ToString.Replace(vbTab, Space(1)) & vbTab
                        Else
                            StrRet = MDr("HINMEI").ToString.Replace(vbTab, Space(1)) & vbTab
                        End If

                        StrRet = _
                            StrRet & _
                            MDr("PRICE").ToString.Replace(vbTab, Space(1)) & vbTab & _
                            MDr("GENKA").ToString.Replace(vbTab, Space(1)) & vbTab & _
                            MDr("MAX_SHOSU").ToString.Replace(vbTab, Space(1))


                    Case 4
                        ' The ZikoKanriKbn flag is reported as "0" unless it trims to "0" or "1".
                        ' MAX_SHOSU follows unaltered after a tab.
                        If Trim(MDr("ZikoKanriKbn").ToString & Space(1)) = "0" Or _
                            Trim(MDr("ZikoKanriKbn").ToString & Space(1)) = "1" Then
                            StrRet = Trim(MDr("ZikoKanriKbn").ToString & Space(1))
                        Else
                            StrRet = "0"
                        End If

                        StrRet = _
                            StrRet & vbTab & _
                            MDr("MAX_SHOSU").ToString


                    ' Five fields: the Case 3 set plus the normalised ZikoKanriKbn flag.
                    Case 5

                        '値段セット
                        If Trim(MDr("HINMEI_HIDE").ToString & Space(1)) <> "" Then
                            StrRet = MDr("HINMEI_HIDE").ToString.Replace(vbTab, Space(1)) & vbTab
                        Else
                            StrRet = MDr("HINMEI").ToString.Replace(vbTab, Space(1)) & vbTab
                        End If

                        StrRet = _
                            StrRet & _
                            MDr("PRICE").ToString.Replace(vbTab, Space(1)) & vbTab & _
                            MDr("GENKA").ToString.Replace(vbTab, Space(1)) & vbTab & _
                            MDr("MAX_SHOSU").ToString.Replace(vbTab, Space(1))


                        If Trim(MDr("ZikoKanriKbn").ToString & Space(1)) = "0" Or _
                            Trim(MDr("ZikoKanriKbn").ToString & Space(1)) = "1" Then
                            StrRet = StrRet & vbTab & Trim(MDr("ZikoKanriKbn").ToString & Space(1))
                        Else
                            StrRet = StrRet & vbTab & "0"
                        End If
                    ' Returns only the normalised ZikoKanriKbn flag.
                    Case 6

                        '自己管理区分
                        If Trim(MDr("ZikoKanriKbn").ToString & Space(1)) = "0" Or _
                            Trim(MDr("ZikoKanriKbn").ToString & Space(1)) = "1" Then
                            StrRet = Trim(MDr("ZikoKanriKbn").ToString & Space(1))
                        Else
                            StrRet = "0"
                        End If
                    ' Seven fields: the Case 5 set followed by IdKey and BarCode. This lets the
                    ' caller know which of several rows with the same barcode was chosen.
                    Case 7

                        '値段セット
                        If Trim(MDr("HINMEI_HIDE").ToString & Space(1)) <> "" Then
                            StrRet = MDr("HINMEI_HIDE").ToString.Replace(vbTab, Space(1)) & vbTab
                        Else
                            StrRet = MDr("HINMEI").ToString.Replace(vbTab, Space(1)) & vbTab
                        End If

                        StrRet = _
                            StrRet & _
                            MDr("PRICE").ToString.Replace(vbTab, Space(1)) & vbTab & _
                            MDr("GENKA").ToString.Replace(vbTab, Space(1)) & vbTab & _
                            MDr("MAX_SHOSU").ToString.Replace(vbTab, Space(1))


                        If Trim(MDr("ZikoKanriKbn").ToString & Space(1)) = "0" Or _
                            Trim(MDr("ZikoKanriKbn").ToString & Space(1)) = "1" Then
                            StrRet = StrRet & vbTab & Trim(MDr("ZikoKanriKbn").ToString & Space(1))
                        Else
                            StrRet = StrRet & vbTab & "0"
                        End If


                        '2009.09.11 採番キー追加----------------------------->>
                        'IDを連結
                        StrRet = StrRet & vbTab & Trim(MDr("IdKey").ToString & "")
                        ' IdKey and BarCode are trimmed but their tabs are not replaced. Up to
                        ' this point the layout matches Case 5 exactly.
                        StrRet = StrRet & vbTab & Trim(MDr("BarCode").ToString & "")
                        '2009.09.11 採番キー追加-----------------------------<<



                End Select

            End If

        Catch ex As Exception
            ' Read or format errors are reported in a message box and not rethrown. Cleanup still
            ' runs and the partial or empty StrRet is returned.
            Call S_MsgBox(ex.Message.ToString & vbCrLf & "P_GetTransTblMfShohinFrmBarCode", "S", 1)
        End Try

        ' The reader is released before any close of PubCnDatRo, which other lookups share.
        MDr.Close()
        MCom.Dispose()

        ' The connection is closed only if this call opened it, leaving a caller's open connection
        ' untouched.
        If BlnCloseOpen = True Then S_JetMdbCloseDataMdbRO()

' All early jumps to this label happen before the reader exists, so nothing is left open when they
' are taken.
P_Exit:
        Return StrRet

    End Function




End Module
