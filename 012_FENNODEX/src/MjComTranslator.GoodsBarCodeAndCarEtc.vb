' Resolves keys into display strings by reading single records from the program's databases:
' products by bar code, counts of live products sharing a bar code, TblMfCarEtc rows by group and
' detail key or by name, a billing kind through P_GetTransCommon, and prefecture and city names
' from CITY. Each lookup follows one pattern: open the needed connection only if it is not already
' open and remember to close it afterwards, build a SELECT by string concatenation, read the first
' row, and pick fields by an output selector. Multi-field results are tab-joined, so callers split
' on tabs. Read errors are shown through ComMjMsgBox.S_MsgBox and turn into the empty or default
' result instead of an exception.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module MjComTranslator
    '*******************************************************************************
    '    ROUTINE NAME   :   P_GetTransTblMfShohinFrmBarCode
    '-------------------------------------------------------------------------------
    '    FUNCTION       :   TblMfShohin の取得
    '-------------------------------------------------------------------------------
    '    PARAMETERS     :  IN    InStrBarCode / InIntOutField / InIntTargetTable
    '-------------------------------------------------------------------------------
    '    DATE/VER.ID.   :   2014.07.25 / Vs1.00
    '-------------------------------------------------------------------------------
    '    UPDATE         :   
    '                      DAY/VER.ID./NAME/DETAIL
    '*******************************************************************************
    Public Function P_GetTransTblMfShohinFrmBarCode(ByVal InStrBarCode As String, ByVal InIntOutField As Integer, Optional ByVal InIntTargetTable As Integer = 0) As String

        '============================================================
        '   TblMfShohin の 日本語項目
        '============================================================

        Dim BlnCloseFlg As Boolean
        Dim datrs As OleDb.OleDbDataReader
        Dim Com1 As OleDb.OleDbCommand
        Dim IntMode As Integer
        Dim StrSQL1 As String
        Dim StrSQL2 As String
        Dim StrSQL3 As String
        Dim StrWork As String
        Dim StrTable As String              '2018.10.30
        Dim StrRet As String

        StrRet = ""

        ' Appending "" turns Nothing into an empty string before trimming, so a Nothing or
        ' all-blank bar code returns "" without touching the database.
        If Trim(InStrBarCode & "") = "" Then
            Return StrRet
        End If

        ' InIntTargetTable picks the table: 0 follows the global PubIntProductOfKind (2 gives
        ' TblMfShohinHan, anything else TblMfShohin), 1 forces TblMfShohin, and any other value,
        ' such as 2 or -1, forces TblMfShohinHan.
        If InIntTargetTable = 0 Then
            If ComMjVariable.PubIntProductOfKind = 2 Then
                StrTable = "TblMfShohinHan"
                IntMode = 2
            Else
                StrTable = "TblMfShohin"
                IntMode = 1
            End If
        ElseIf InIntTargetTable = 1 Then
            StrTable = "TblMfShohin"
            IntMode = 1
        Else
            StrTable = "TblMfShohinHan"
            IntMode = 2
        End If

        ' データベースを OPEN

        BlnCloseFlg = False
        ' The shared read-only connection is opened only when it is not open yet, and BlnCloseFlg
        ' records that this call owns it, so the close at the end happens only here; a caller that
        ' had already opened it keeps it open across the call. If the open fails, a database-open
        ' error message is shown and "" is returned.
        If ComMjOLE.PubBlnOpenModeDataRo = False Then
            If ComMjOLE.P_JetMdbOpenDataMDBRO(True) = False Then
                Call ComMjMsgBox.S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                Return StrRet
            End If
            BlnCloseFlg = True
        End If

        ' SELECT 文の編集

        StrSQL1 = "SELECT " & StrTable & ".* "
        StrSQL2 = "FROM " & StrTable & " "

        '2021.06.01 MODIFY(S)
        StrSQL3 = "WHERE (BarCode = '" & Trim(InStrBarCode & "").Replace("'", "''") & "') AND (DeleteFlg='0') "

        ' When no row with this bar code has DeleteFlg='0', as counted by P_GetRecCount, the
        ' filter is rebuilt without the DeleteFlg condition so a deleted product with the same bar
        ' code can still be returned. Single quotes are doubled in both filters, so a bar code O'K
        ' becomes the literal 'O''K'.
        If ComMjOLE.P_GetRecCount(StrTable, StrSQL3) <= 0 Then
            StrSQL3 = "WHERE (BarCode = '" & Trim(InStrBarCode & "").Replace("'", "''") & "') "
        End If
        '2021.06.01 MODIFY(E)

        StrWork = "ORDER BY IdKey DESC;"

        ' For bar code 123 on TblMfShohin with a live row, this builds "SELECT TblMfShohin.* FROM
        ' TblMfShohin WHERE (BarCode = '123') AND (DeleteFlg='0') ORDER BY IdKey DESC;".
        StrSQL1 = StrSQL1 & _
                  StrSQL2 & _
                  StrSQL3 & StrWork

        ' データーリーダーオブジェクトの取得

        Com1 = New OleDb.OleDbCommand(StrSQL1, ComMjOLE.PubCnDatRo)
        datrs = Com1.ExecuteReader()

        Try
            ' Only one row is read, and because of ORDER BY IdKey DESC it is the matching row with
            ' the highest IdKey. With no rows, or with a selector not listed below, the result
            ' stays "".
            datrs.Read()

            If datrs.HasRows Then
                Select Case InIntOutField
                    Case 0
                        ' Selector 0 returns 32 columns in this fixed order, separated by 31 tabs;
                        ' HINMEI is field index 4 and IdKey index 31, and BarCode is not included.
                        ' Tabs inside values are replaced by spaces so a split on tabs always
                        ' yields the same field positions.
                        StrRet = datrs.Item("Grp1").ToString.Replace(vbTab, Space(1)) & vbTab & _
                                datrs.Item("Grp2").ToString.Replace(vbTab, Space(1)) & vbTab & _
                                datrs.Item("Grp3").ToString.Replace(vbTab, Space(1)) & vbTab & _
                                datrs.Item("Grp4").ToString.Replace(vbTab, Space(1)) & vbTab & _
                                datrs.Item("HINMEI").ToString.Replace(vbTab, Space(1)) & vbTab & _
                                datrs.Item("HINMEI_KANA").ToString.Replace(vbTab, Space(1)) & vbTab & _
                                datrs.Item("HINMEI_HIDE").ToString.Replace(vbTab, Space(1)) & vbTab & _
                                datrs.Item("HINMEI_NOTE").ToString.Replace(vbTab, Space(1)) & vbTab & _
                                datrs.Item("PRICE").ToString.Replace(vbTab, Space(1)) & vbTab & _
                                datrs.Item("SP_PRICE1").ToString.Replace(vbTab, Space(1)) & vbTab & _
                                datrs.Item("SP_PRICE2").ToString.Replace(vbTab, Space(1)) & vbTab & _
                                datrs.Item("GENKA").ToString.Replace(vbTab, Space(1)) & vbTab & _
                                datrs.Item("UNIT_NM").ToString.Replace(vbTab, Space(1)) & vbTab & _
                                datrs.Item("MIN_UNIT").ToString.Replace(vbTab, Space(1)) & vbTab & _
                                datrs.Item("MAX_SHOSU").ToString.Replace(vbTab, Space(1)) & vbTab & _
                                datrs.Item("KazeiKbn").ToString.Replace(vbTab, Space(1)) & vbTab & _
                                datrs.Item("TaxHoho").ToString.Replace(vbTab, Space(1)) & vbTab & _
                                datrs.Item("TaxRitsu").ToString.Replace(vbTab, Space(1)) & vbTab & _
                                datrs.Item("ZikoKanriKbn").ToString.Replace(vbTab, Space(1)) & vbTab & _
                                datrs.Item("YobiNum1").ToString.Replace(vbTab, Space(1)) & vbTab & _
                                datrs.Item("YobiNum2").ToString.Replace(vbTab, Space(1)) & vbTab & _
                                datrs.Item("YobiNum3").ToString.Replace(vbTab, Space(1)) & vbTab & _
                                datrs.Item("YobiText1").ToString.Replace(vbTab, Space(1)) & vbTab & _
                                datrs.Item("YobiText2").ToString.Replace(vbTab, Space(1)) & vbTab & _
                                datrs.Item("YobiText3").ToString.Replace(vbTab, Space(1)) & vbTab & _
                                datrs.Item("SortId").ToString.Replace(vbTab, Space(1)) & vbTab & _
                                datrs.Item("CreateDay").ToString.Replace(vbTab, Space(1)) & vbTab & _
                                datrs.Item("CreateUser").ToString.Replace(vbTab, Space(1)) & vbTab & _
                                datrs.Item("UpdateDay").ToString.Replace(vbTab, Space(1)) & vbTab & _
                                datrs.Item("UpdateUser").ToString.Replace(vbTab, Space(1)) & vbTab & _
                                datrs.Item("DeleteFlg").ToString.Replace(vbTab, Space(1)) & vbTab & _
                                datrs.Item("IdKey").ToString.Replace(vbTab, Space(1)) & _
                                ""

                    ' Selector 1 returns a single name: HINMEI_HIDE when it is non-blank,
                    ' otherwise HINMEI, trimmed in both cases. Adding a space before Trim makes an
                    ' empty or DBNull value compare as "".
                    Case 1
                        '2018.11.05(S)
                        '商品印刷用の名称に置き換えます。
                        If Trim(datrs.Item("HINMEI_HIDE").ToString & Space(1)) <> "" Then
                            StrRet = Trim(datrs.Item("HINMEI_HIDE").ToString & Space(1))
                        Else
                            StrRet = Trim(datrs.Item("HINMEI").ToString & Space(1))
                        End If
                        '2018.11.05(E)

                    Case 2
                        '2018.11.05(S)
                        '商品印刷用の名称に置き換えます。
                        If Trim(datrs.Item("HINMEI_HIDE").ToString & Space(1)) <> "" Then
                            ' Selector 2 returns three tab-separated fields: the name (HINMEI_HIDE
                            ' if non-blank, else HINMEI, tab-stripped but not trimmed), PRICE and
                            ' GENKA.
                            StrRet = datrs.Item("HINMEI_HIDE").ToString.Replace(vbTab, Space(1)) & vbTab
                        Else
                            StrRet = datrs.Item("HINMEI").ToString.Replace(vbTab, Space(1)) & vbTab
                        End If

                        StrRet = StrRet & _
                                 datrs.Item("PRICE").ToString.Replace(vbTab, Space(1)) & vbTab & _
                                 datrs.Item("GENKA").ToString.Replace(vbTab, Space(1))
                        '2018.11.05(E)

                    Case 3
                        '2018.11.05(S)
                        '商品印刷用の名称に置き換えます。
                        If Trim(datrs.Item("HINMEI_HIDE").ToString & Space(1)) <> "" Then
                            ' Selector 3 uses the same name choice as selector 2 and returns name,
                            ' PRICE, GENKA and MAX_SHOSU.
                            StrRet = datrs.Item("HINMEI_HIDE").ToString.Replace(vbTab, Space(1)) & vbTab
                        Else
                            StrRet = datrs.Item("HINMEI").ToString.Replace(vbTab, Space(1)) & vbTab
                        End If

                        StrRet = StrRet & _
                                 datrs.Item("PRICE").ToString.Replace(vbTab, Space(1)) & vbTab & _
                                 datrs.Item("GENKA").ToString.Replace(vbTab, Space(1)) & vbTab & _
                                 datrs.Item("MAX_SHOSU").ToString.Replace(vbTab, Space(1))
                        '2018.11.05(E)

                    Case 4
                        ' Only "0" and "1" pass through for ZikoKanriKbn; blank, DBNull or any
                        ' other value such as "2" becomes "0". MAX_SHOSU is appended after a tab,
                        ' and unlike the other selectors it is not tab-stripped here.
                        If Trim(datrs.Item("ZikoKanriKbn").ToString & Space(1)) = "0" Or _
                           Trim(datrs.Item("ZikoKanriKbn").ToString & Space(1)) = "1" Then
                            StrRet = Trim(datrs.Item("ZikoKanriKbn").ToString & Space(1))
                        Else
                            StrRet = "0"
                        End If

                        StrRet = StrRet & vbTab & datrs.Item("MAX_SHOSU").ToString

                    Case 5
                        '2018.11.05(S)
                        '商品印刷用の名称に置き換えます。
                        If Trim(datrs.Item("HINMEI_HIDE").ToString & Space(1)) <> "" Then
                            ' Selector 5 returns the selector 3 fields followed by the normalised
                            ' ZikoKanriKbn: name, PRICE, GENKA, MAX_SHOSU and the 0/1 flag.
                            StrRet = datrs.Item("HINMEI_HIDE").ToString.Replace(vbTab, Space(1)) & vbTab
                        Else
                            StrRet = datrs.Item("HINMEI").ToString.Replace(vbTab, Space(1)) & vbTab
                        End If

                        StrRet = StrRet & _
                                 datrs.Item("PRICE").ToString.Replace(vbTab, Space(1)) & vbTab & _
                                 datrs.Item("GENKA").ToString.Replace(vbTab, Space(1)) & vbTab & _
                                 datrs.Item("MAX_SHOSU").ToString.Replace(vbTab, Space(1))
                        '2018.11.05(E)

                        If Trim(datrs.Item("ZikoKanriKbn").ToString & Space(1)) = "0" Or _
                           Trim(datrs.Item("ZikoKanriKbn").ToString & Space(1)) = "1" Then
                            StrRet = StrRet & vbTab & Trim(datrs.Item("ZikoKanriKbn").ToString & Space(1))
                        Else
                            StrRet = StrRet & vbTab & "0"
                        End If

                    Case 6
                        ' Selector 6 returns only the ZikoKanriKbn flag, normalised to "0" or "1"
                        ' by the same rule.
                        If Trim(datrs.Item("ZikoKanriKbn").ToString & Space(1)) = "0" Or _
                           Trim(datrs.Item("ZikoKanriKbn").ToString & Space(1)) = "1" Then
                            StrRet = Trim(datrs.Item("ZikoKanriKbn").ToString & Space(1))
                        Else
                            StrRet = "0"
                        End If

                    Case 7
                        '2018.11.05(S)
                        '商品印刷用の名称に置き換えます。
                        If Trim(datrs.Item("HINMEI_HIDE").ToString & Space(1)) <> "" Then
                            ' Selector 7 returns seven tab-separated fields: the selector 5 fields
                            ' followed by the trimmed IdKey and BarCode.
                            StrRet = datrs.Item("HINMEI_HIDE").ToString.Replace(vbTab, Space(1)) & vbTab
                        Else
                            StrRet = datrs.Item("HINMEI").ToString.Replace(vbTab, Space(1)) & vbTab
                        End If

                        StrRet = StrRet & _
                                 datrs.Item("PRICE").ToString.Replace(vbTab, Space(1)) & vbTab & _
                                 datrs.Item("GENKA").ToString.Replace(vbTab, Space(1)) & vbTab & _
                                 datrs.Item("MAX_SHOSU").ToString.Replace(vbTab, Space(1))
                        '2018.11.05(E)

                        If Trim(datrs.Item("ZikoKanriKbn").ToString & Space(1)) = "0" Or _
                           Trim(datrs.Item("ZikoKanriKbn").ToString & Space(1)) = "1" Then
                            StrRet = StrRet & vbTab & Trim(datrs.Item("ZikoKanriKbn").ToString & Space(1))
                        Else
                            StrRet = StrRet & vbTab & "0"
                        End If

                        ' BarCode is read from the row rather than taken from the input, so when
                        ' the fallback filter matched a deleted row it is still that row's own
                        ' stored value.
                        StrRet = StrRet & vbTab & Trim(datrs.Item("IdKey").ToString & "")
                        StrRet = StrRet & vbTab & Trim(datrs.Item("BarCode").ToString & "")

                    Case 8
                        ' Selector 8 has the same seven fields as selector 7, but the name
                        ' compares trimmed values: HINMEI_HIDE "A" with HINMEI "B" gives "A(B)",
                        ' equal values give just "A", and a blank HINMEI_HIDE gives HINMEI.
                        If Trim(datrs.Item("HINMEI_HIDE").ToString & "") <> "" Then
                            If Trim(datrs.Item("HINMEI_HIDE").ToString & "") = Trim(datrs.Item("HINMEI").ToString & "") Then
                                StrRet = datrs.Item("HINMEI_HIDE").ToString.Replace(vbTab, Space(1)) & vbTab
                            Else
                                StrRet = datrs.Item("HINMEI_HIDE").ToString.Replace(vbTab, Space(1)) & "(" & datrs.Item("HINMEI").ToString.Replace(vbTab, Space(1)) & ")" & vbTab
                            End If
                        Else
                            StrRet = datrs.Item("HINMEI").ToString.Replace(vbTab, Space(1)) & vbTab
                        End If

                        StrRet = StrRet & _
                                 datrs.Item("PRICE").ToString.Replace(vbTab, Space(1)) & vbTab & _
                                 datrs.Item("GENKA").ToString.Replace(vbTab, Space(1)) & vbTab & _
                                 datrs.Item("MAX_SHOSU").ToString.Replace(vbTab, Space(1))

                        If Trim(datrs.Item("ZikoKanriKbn").ToString & Space(1)) = "0" Or _
                           Trim(datrs.Item("ZikoKanriKbn").ToString & Space(1)) = "1" Then
                            StrRet = StrRet & vbTab & Trim(datrs.Item("ZikoKanriKbn").ToString & Space(1))
                        Else
                            StrRet = StrRet & vbTab & "0"
                        End If

                        StrRet = StrRet & vbTab & Trim(datrs.Item("IdKey").ToString & "")
                        StrRet = StrRet & vbTab & Trim(datrs.Item("BarCode").ToString & "")

                End Select
            End If

        Catch ex As Exception
            ' The message includes the method name. GoTo 1 jumps to the cleanup below, and StrRet
            ' keeps whatever value had been built before the failure.
            Call ComMjMsgBox.S_MsgBox(ex.Message.ToString & vbCrLf & _
                                "P_GetTransTblMfShohinFrmBarCode", "S", 1)
            GoTo 1
        End Try
1:
        ' Cleanup runs on both the normal and the error path: the reader is closed and the command
        ' disposed, and the connection is closed only if this call opened it.
        datrs.Close()
        Com1.Dispose()

        If BlnCloseFlg = True Then
            Call ComMjOLE.S_JetMdbCloseDataMdbRO()
        End If

        Return StrRet

    End Function

    '*******************************************************************************
    '    ROUTINE NAME   :   P_GetTransTblMfShohinCountBarCode
    '-------------------------------------------------------------------------------
    '    FUNCTION       :   TblMfShohin の 件数を取得
    '-------------------------------------------------------------------------------
    '    PARAMETERS     :  IN    InStrBarCode / InStrOmitIdKey
    '-------------------------------------------------------------------------------
    '    DATE/VER.ID.   :   2015.02.21 / Vs1.00
    '-------------------------------------------------------------------------------
    '    UPDATE         :   
    '                      DAY/VER.ID./NAME/DETAIL
    '*******************************************************************************
    Public Function P_GetTransTblMfShohinCountBarCode(ByVal InStrBarCode As String, _
                                                      ByVal InStrOmitIdKey As String) As Integer

        '============================================================
        '   TblMfShohin の  件数を取得
        '============================================================

        Dim BlnCloseFlg As Boolean
        Dim StrSQL1 As String
        Dim intCount As Integer
        Dim StrTable As String              '2018.10.30

        ' An empty bar code or a failed open leaves through Exit Function, which returns the
        ' Integer default of 0, so 0 means either no match or no lookup.
        intCount = 0

        If Trim(InStrBarCode & "") = "" Then
            Exit Function
        End If

        ' Unlike the lookup above, the table here comes only from PubIntProductOfKind, with no
        ' override parameter.
        If ComMjVariable.PubIntProductOfKind = 2 Then
            StrTable = "TblMfShohinHan"
        Else
            StrTable = "TblMfShohin"
        End If

        ' データベースを OPEN

        BlnCloseFlg = False
        If ComMjOLE.PubBlnOpenModeDataRo = False Then
            ' The connection handling is the same as in the lookup: open only if needed, close
            ' only if opened here, and show a message and return 0 on a failed open.
            If ComMjOLE.P_JetMdbOpenDataMDBRO(True) = False Then
                Call ComMjMsgBox.S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                Exit Function
            End If
            BlnCloseFlg = True
        End If

        ' SELECT 文の編集

        StrSQL1 = "WHERE (BarCode = '" & Trim(InStrBarCode & "").Replace("'", "''") & "') AND (DeleteFlg='0') "

        ' A numeric InStrOmitIdKey excludes that record, so an edit does not count itself. For
        ' example, if IdKeys 15 and 20 share a live bar code, omitting "15" gives 1. A blank or
        ' non-numeric value counts every live row. Deleted rows are never counted here, because
        ' there is no fallback like the one in the lookup.
        If IsNumeric(Trim(InStrOmitIdKey & "")) = True Then
            StrSQL1 = StrSQL1 & " AND (IdKey <> " & Trim(InStrOmitIdKey & "") & ") "
        End If

        ' P_GetRecCount receives the table name and the WHERE clause separately, and its result is
        ' returned as is.
        intCount = ComMjOLE.P_GetRecCount(StrTable, StrSQL1)

        If BlnCloseFlg = True Then
            Call ComMjOLE.S_JetMdbCloseDataMdbRO()
        End If

        Return intCount

    End Function

    '*******************************************************************************
    '    ROUTINE NAME   :   P_GetTransTblMfCarEtc
    '-------------------------------------------------------------------------------
    '    FUNCTION       :   TblMfCarEtc の取得
    '-------------------------------------------------------------------------------
    '    PARAMETERS     :  IN    InIntGrpKey = TblMfCarEtc.GrpCd
    '                            InIntDtlKey = TblMfCarEtc.DtlKey
    '                            InIntOutField = 戻り先を選択
    '-------------------------------------------------------------------------------
    '    DATE/VER.ID.   :   2016.08.29 / Vs1.00
    '-------------------------------------------------------------------------------
    '    UPDATE         :   
    '                      DAY/VER.ID./NAME/DETAIL
    '*******************************************************************************
    Public Function P_GetTransTblMfCarEtc(ByVal InIntGrpKey As Integer, _
                                          ByVal InIntDtlKey As Integer, _
                                          ByVal InIntOutField As Integer) As String

        Dim BlnCloseFlg As Boolean
        Dim datrs As OleDb.OleDbDataReader
        Dim Com1 As OleDb.OleDbCommand
        Dim StrSQL1 As String
        Dim StrSQL2 As String
        Dim StrSQL3 As String
        Dim StrRet As String

        StrRet = ""

        If IsNumeric(Trim(InIntGrpKey & Space(1))) = False Or _
           IsNumeric(Trim(InIntDtlKey & Space(1))) = False Then
            Return StrRet
        End If

        BlnCloseFlg = False
        ' The connection is opened only when needed and closed at the end only if opened here; on
        ' a failed open a message is shown and "" is returned.
        If ComMjOLE.PubBlnOpenModeDataRo = False Then
            If ComMjOLE.P_JetMdbOpenDataMDBRO(True) = False Then
                Call ComMjMsgBox.S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                Return StrRet
            End If
            BlnCloseFlg = True
        End If

        ' SELECT 文の編集

        StrSQL1 = "SELECT TblMfCarEtc.* "
        StrSQL2 = "FROM TblMfCarEtc "
        ' GrpCd 4010 and DtlKey 1 give "WHERE (GrpCd = 4010) and (DtlKey = 1) ". There is no ORDER
        ' BY, so if several rows match, the first one the provider returns is used.
        StrSQL3 = "WHERE (GrpCd = " & InIntGrpKey & ") and " & _
                  "(DtlKey = " & InIntDtlKey & ") "

        StrSQL1 = StrSQL1 & _
                  StrSQL2 & _
                  StrSQL3

        ' データーリーダーオブジェクトの取得

        Com1 = New OleDb.OleDbCommand(StrSQL1, ComMjOLE.PubCnDatRo)
        datrs = Com1.ExecuteReader()

        Try
            datrs.Read()

            If datrs.HasRows Then
                Select Case InIntOutField
                    Case 0
                        ' Selector 0 returns Name1. Only for the pair GrpCd 4010 and DtlKey 1 is
                        ' the value trimmed and a blank Name1 replaced by "1"; other pairs return
                        ' Name1 untrimmed, blank included.
                        If InIntGrpKey = 4010 And InIntDtlKey = 1 Then
                            If Trim(datrs.Item("Name1").ToString & "") = "" Then
                                StrRet = "1"
                            Else
                                StrRet = Trim(datrs.Item("Name1").ToString & "")
                            End If
                        Else
                            StrRet = datrs.Item("Name1").ToString & ""
                        End If

                    Case 1
                        ' Selectors 1 to 6 each return one column as text (Name2, Kingaku, Suryo,
                        ' YobiTxt, YobiDbl or SORT_ID); a DBNull column gives "".
                        StrRet = datrs.Item("Name2").ToString & ""

                    Case 2
                        StrRet = datrs.Item("Kingaku").ToString & ""

                    Case 3
                        StrRet = datrs.Item("Suryo").ToString & ""

                    Case 4
                        StrRet = datrs.Item("YobiTxt").ToString & ""

                    Case 5
                        StrRet = datrs.Item("YobiDbl").ToString & ""

                    Case 6
                        StrRet = datrs.Item("SORT_ID").ToString & ""

                    Case 7
                        ' Selector 7 returns Name1, Kingaku and Suryo tab-separated; these values
                        ' are not tab-stripped.
                        StrRet = datrs.Item("Name1").ToString & vbTab & _
                                 datrs.Item("Kingaku").ToString & vbTab & _
                                 datrs.Item("Suryo").ToString

                    Case 8
                        ' Selector 8 uses a different order: Suryo, Kingaku, YobiDbl.
                        StrRet = datrs.Item("Suryo").ToString & vbTab & _
                                 datrs.Item("Kingaku").ToString & vbTab & _
                                 datrs.Item("YobiDbl").ToString

                    Case 9
                        ' Selector 9 appends Name2 in parentheses after two spaces when it is
                        ' non-blank, e.g. "A  (B)", and otherwise returns Name1 alone.
                        If Trim(datrs.Item("Name2").ToString & Space(1)) <> "" Then
                            StrRet = datrs.Item("Name1").ToString & "  (" & datrs.Item("Name2").ToString & ")"
                        Else
                            StrRet = datrs.Item("Name1").ToString & ""
                        End If

                    Case 10
                        ' Selector 10 is an existence check: "1" here, and "0" from the no-row
                        ' branch below.
                        StrRet = "1"

                End Select

            Else
                ' With no matching row, the defaults keep each selector's shape: text selectors 0,
                ' 1, 4 and 9 give "" ("1" for the 4010/1 pair), numeric selectors 2, 3, 5 and 6
                ' give "0", and selector 7 gives a tab, "0", a tab, "0" so a split still yields
                ' three fields. Selector 8 and unlisted selectors give "".
                Select Case InIntOutField
                    Case 0, 1, 4, 9
                        If InIntGrpKey = 4010 And InIntDtlKey = 1 Then
                            StrRet = "1"
                        Else
                            StrRet = ""
                        End If

                    Case 2, 3, 5, 6
                        StrRet = "0"

                    Case 7
                        StrRet = vbTab & "0" & vbTab & "0"

                    Case 10
                        StrRet = "0"

                End Select
            End If
        Catch ex As Exception
            ' On a read error, the message names the method and GoTo 1 jumps to the shared
            ' cleanup; StrRet keeps whatever had been assigned before the failure.
            Call ComMjMsgBox.S_MsgBox(ex.Message.ToString & vbCrLf & _
                                "P_GetTransTblMfCarEtc", "S", 1)
            GoTo 1
        End Try
1:
        datrs.Close()
        Com1.Dispose()

        If BlnCloseFlg = True Then
            Call ComMjOLE.S_JetMdbCloseDataMdbRO()
        End If

        Return StrRet
    End Function

    '*******************************************************************************
    '    ROUTINE NAME   :   P_GetTransTblMfCarEtcFrmName
    '-------------------------------------------------------------------------------
    '    FUNCTION       :   TblMfCarEtc の取得
    '                   :    KEY FIELD が  Name1 か Name2 のものをサーチ
    '-------------------------------------------------------------------------------
    '    PARAMETERS     :  IN    InIntGrpKey = TblMfCarEtc.GrpCd
    '                      IN    InStrKey = SEARCH KEY
    '                      IN    InIntNameFields = TblMfCarEtc Name1 or Name2
    '                      IN    InIntOutField = 戻し値
    '-------------------------------------------------------------------------------
    '    DATE/VER.ID.   :   2016.08.29 / Vs1.00
    '-------------------------------------------------------------------------------
    '    UPDATE         :   
    '                      DAY/VER.ID./NAME/DETAIL
    '*******************************************************************************
    Public Function P_GetTransTblMfCarEtcFrmName(ByVal InIntGrpKey As Integer, _
                                                 ByVal InStrKey As String, _
                                                 ByVal InIntNameFields As Integer, _
                                                 ByVal InIntOutField As Integer) As String

        Dim BlnCloseFlg As Boolean
        Dim datrs As OleDb.OleDbDataReader
        Dim Com1 As OleDb.OleDbCommand
        Dim StrSQL1 As String
        Dim StrSQL2 As String
        Dim StrSQL3 As String
        Dim StrRet As String

        ' With Option Strict Off, the integer 0 is implicitly converted to the string "0", so
        ' every early return and every no-match result is "0" rather than "".
        StrRet = 0

        ' A blank or Nothing search key returns "0" without opening the database.
        If IsNumeric(Trim(InIntGrpKey & "")) = False Or _
           Trim(InStrKey & "") = "" Then
            Return StrRet
        End If

        BlnCloseFlg = False
        If ComMjOLE.PubBlnOpenModeDataRo = False Then
            ' The connection is opened only when needed and closed at the end only if opened here;
            ' a failed open shows a message and returns "0".
            If ComMjOLE.P_JetMdbOpenDataMDBRO(True) = False Then

                Call ComMjMsgBox.S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                Return StrRet
            End If
            BlnCloseFlg = True
        End If

        ' SELECT 文の編集

        StrSQL1 = "SELECT TblMfCarEtc.* "
        StrSQL2 = "FROM TblMfCarEtc "
        StrSQL3 = "WHERE (GrpCd = " & InIntGrpKey & ") "

        ' InIntNameFields 1 searches Name1, and any other value searches Name2. The key is passed
        ' through MjComStringProc.P_GetForDbSetString before it is placed between quotes.
        Select Case InIntNameFields
            Case 1
                StrSQL3 = StrSQL3 & " AND (Name1='" & MjComStringProc.P_GetForDbSetString(InStrKey) & "') "

            Case Else
                StrSQL3 = StrSQL3 & " AND (Name2='" & MjComStringProc.P_GetForDbSetString(InStrKey) & "') "

        End Select

        StrSQL1 = StrSQL1 & _
                  StrSQL2 & _
                  StrSQL3

        ' データーリーダーオブジェクトの取得

        Com1 = New OleDb.OleDbCommand(StrSQL1, ComMjOLE.PubCnDatRo)
        datrs = Com1.ExecuteReader()

        Try
            datrs.Read()

            ' With selector 1 the result is an existence flag: "1" when a row matched, otherwise
            ' the initial "0". Any other selector returns the DtlKey of the first matching row as
            ' text, or "0" when nothing matched.
            If datrs.HasRows Then
                Select Case InIntOutField
                    Case 1
                        StrRet = 1

                    Case Else
                        StrRet = datrs.Item("DtlKey").ToString
                End Select
            End If

        Catch ex As Exception
            ' Errors are shown with the method name, then control jumps to the cleanup, which
            ' closes the reader, disposes the command and closes the connection only if it was
            ' opened here.
            Call ComMjMsgBox.S_MsgBox(ex.Message.ToString & vbCrLf & _
                                "P_GetTransTblMfCarEtcFrmName", "S", 1)
            GoTo 1
        End Try
1:
        datrs.Close()
        Com1.Dispose()

        If BlnCloseFlg = True Then
            Call ComMjOLE.S_JetMdbCloseDataMdbRO()
        End If

        Return StrRet
    End Function
    '*******************************************************************************
    '    ROUTINE NAME   :   P_GetTransBillKubun
    '-------------------------------------------------------------------------------
    '    FUNCTION       :   請求種別
    '-------------------------------------------------------------------------------
    '    PARAMETERS     :  IN    InStrIndex
    '-------------------------------------------------------------------------------
    '    DATE/VER.ID.   :   2018.12.19 / Vs1.00
    '*******************************************************************************
    Public Function P_GetTransBillKubun(ByVal InStrIndex As String) As String

        Dim StrRtnData As String

        ' The lookup is delegated to P_GetTransCommon with the fixed arguments 12 and 0, and its
        ' result is returned unchanged.
        StrRtnData = P_GetTransCommon(12, InStrIndex, 0)

        Return StrRtnData
    End Function

    '*******************************************************************************
    '    ROUTINE NAME   :   P_GetTransCity
    '-------------------------------------------------------------------------------
    '    FUNCTION       :   CITY DB を検索
    '-------------------------------------------------------------------------------
    '    PARAMETERS     :  IN    InStrCityCd=市区CD
    '                           InIntGetDataType=戻す値(0:都道府県＋市区町村、1:都道府県 TAB 市区町村、2:都道府県、3:市区町村)
    '-------------------------------------------------------------------------------
    '    DATE/VER.ID.   :   2019.06.06 / Vs1.00
    '-------------------------------------------------------------------------------
    '    UPDATE         :   
    '                      DAY/VER.ID./NAME/DETAIL
    '*******************************************************************************
    Public Function P_GetTransCity(ByVal InStrCityCd As String, _
                                   ByVal InIntGetDataType As Integer) As String

        Dim BlnCloseFlg As Boolean
        Dim datrs As OleDb.OleDbDataReader
        Dim Com1 As OleDb.OleDbCommand
        Dim StrSQL1 As String
        Dim StrSQL2 As String
        Dim StrSQL3 As String
        Dim StrRet As String

        StrRet = ""

        ' A blank, Nothing or non-numeric city code returns "" before any database work.
        If IsNumeric(Trim(InStrCityCd & Space(1))) = False Then
            Return StrRet
        End If

        BlnCloseFlg = False
        ' CITY lives behind a separate connection, PubCnectPostNo, with its own open flag and its
        ' own close routine, S_JetMdbClosePostNoMdb; ownership follows the same rule as the other
        ' lookups.
        If ComMjOLE.PubBlnOpenModePostNo = False Then
            If ComMjOLE.P_JetMdbOpenPostNoMDB() = False Then
                Call ComMjMsgBox.S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                Return StrRet
            End If
            BlnCloseFlg = True
        End If

        ' SELECT 文の編集

        StrSQL1 = "SELECT CITY.* "
        StrSQL2 = "FROM CITY "
        ' The code is inserted unquoted as a number, so "101" gives "WHERE CITY_CD =101 ".
        StrSQL3 = "WHERE CITY_CD =" & InStrCityCd & " "

        StrSQL1 = StrSQL1 & _
                  StrSQL2 & _
                  StrSQL3

        ' データーリーダーオブジェクトの取得

        Com1 = New OleDb.OleDbCommand(StrSQL1, ComMjOLE.PubCnectPostNo)
        datrs = Com1.ExecuteReader()

        ' A failed read shows its message and returns "".
        Try
            datrs.Read()

            If datrs.HasRows Then

                ' Selector 0 joins the names with no separator (PREF_NM "A" and CITY_NM "B" give
                ' "AB"), selector 1 puts a tab between them, and selectors 2 and 3 return one name
                ' each. Any other selector, or a missing row, returns "".
                Select Case InIntGetDataType
                    Case 0
                        StrRet = datrs.Item("PREF_NM").ToString & datrs.Item("CITY_NM").ToString

                    Case 1
                        StrRet = datrs.Item("PREF_NM").ToString & vbTab & datrs.Item("CITY_NM").ToString

                    Case 2
                        StrRet = datrs.Item("PREF_NM").ToString

                    Case 3
                        StrRet = datrs.Item("CITY_NM").ToString

                End Select
            End If
        Catch ex As Exception
            Call ComMjMsgBox.S_MsgBox(ex.Message.ToString & vbCrLf & "P_GetTransCity", "S", 1)
        End Try

        ' The Catch has no jump, so execution falls through to this cleanup on both paths. The
        ' post-number connection is closed only if this call opened it.
        datrs.Close()
        Com1.Dispose()

        If BlnCloseFlg = True Then
            Call ComMjOLE.S_JetMdbClosePostNoMdb()
        End If

        Return StrRet

    End Function
End Module
