' Reads one customer's row from the receivables table and returns it to callers in three forms: a
' tab-separated summary of the latest stored billing period before a target month, the current
' billed amount alone, or the first 53 columns as strings. ComMjVariable.PubIntProductOfKind
' chooses between the Han table and the CP8 table. Each function opens the read-only data
' connection only if it is not already open, and afterwards closes it only in that case, so a
' caller that already holds the connection keeps it. Every query filters on CustomerCd and reads
' just the first returned row. Errors raised while reading are shown through ComMjMsgBox and
' turned into default results instead of being rethrown.
Imports System.Data.OleDb

Partial Module MjComTranslator

    ''' ********************************************************************************
    '''  機能      :与信管理掛売データより取得処理
    '''
    '''  返り値    :String
    '''
    '''  機能説明  :得意先コードを基に掛売データより取得処理を行います。
    '''             :今回、前回、前々回と２月分
    '''  備考      :
    ''' ********************************************************************************

    Public Function P_GetTransDtUrikakeDataBefore(ByVal InStrCustomerCd As String, _
                                     ByVal InStrTargetYYYY As String, _
                                     ByVal InStrTargetMM As String) As String

        Dim Cm As OleDbCommand
        Dim Dr As OleDbDataReader
        Dim StrSql As String
        Dim StrTbl As String
        Dim StrWhere As String
        Dim StrSqlEnd As String

        Dim StrStartTargetDate As String
        Dim StrKonkaiTargetDate As String
        Dim StrZenkaiTargetDate As String
        Dim StrZzenkaiTargetDate As String
        Dim StrTargetDate As String

        Dim Stri As String
        Dim StrOutDef As String
        Dim BlnCloseFlg As Boolean

        ' Default result of eleven "0" fields, each followed by a tab. It is returned unchanged on
        ' invalid input, on a failed open, or when an exception inside the Try occurs before
        ' StrOutDef is reassigned. The no-row path adds one more "0" to make twelve fields.
        StrOutDef = "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & _
                    "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab

        ' Appending a space before Trim turns a Nothing argument into an empty string. IsNumeric
        ' then rejects that string, so the call does not fail on Nothing.
        If IsNumeric(Trim(InStrCustomerCd & Space(1))) = False Then
            Return StrOutDef
        End If

        If IsNumeric(Trim(InStrTargetYYYY & Space(1))) = False Then
            Return StrOutDef
        End If

        If IsNumeric(Trim(InStrTargetMM & Space(1))) = False Then
            Return StrOutDef
        End If

        ' The key is the year formatted with mask "0000" followed by the month formatted with mask
        ' "00". The stored periods below are built with the same masks, so all the keys line up
        ' for the string comparisons.
        StrTargetDate = MjComStringProc.P_NumFormatVB(Trim(InStrTargetYYYY & Space(1)), "0000") & _
                        MjComStringProc.P_NumFormatVB(Trim(InStrTargetMM & Space(1)), "00")

        'DB OPEN
        BlnCloseFlg = False
        ' BlnCloseFlg records whether this call opened the connection, and only then is the
        ' connection closed at the end. A connection the caller opened stays open. A failed open
        ' shows a message and returns the default string.
        If ComMjOLE.PubBlnOpenModeDataRo = False Then
            If ComMjOLE.P_JetMdbOpenDataMDBRO(True) = False Then
                ComMjMsgBox.S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                Return StrOutDef
            End If
            BlnCloseFlg = True
        End If

        StrSql = "SELECT * "

        ' Product kind 2 reads TblDtUrikakeDataHan, and every other value reads
        ' TblDtUrikakeDataCP8. Both tables are read with the same column names below.
        If ComMjVariable.PubIntProductOfKind = 2 Then
            StrTbl = "FROM TblDtUrikakeDataHan "
        Else
            StrTbl = "FROM TblDtUrikakeDataCP8 "
        End If

        ' CInt turns the validated code into an integer, so the number rather than the raw text
        ' goes into the SQL. This line and the ExecuteReader call run before the Try, so an error
        ' from them reaches the caller instead of the message box.
        StrWhere = "WHERE (CustomerCd = " & CInt(InStrCustomerCd) & ") "
        StrSqlEnd = ";"
        Stri = StrSql & StrTbl & StrWhere & StrSqlEnd

        Cm = New OleDbCommand(Stri, ComMjOLE.PubCnDatRo)
        Dr = Cm.ExecuteReader()

        Try
            ' Only the first row is read, and any further rows for the same customer are ignored.
            ' HasRows is checked after Read and is true when the query returned any row.
            Dr.Read()

            If Dr.HasRows = True Then

                ' Each of the three stored periods (Konkai, Zenkai, Zzenkai) gets a YYYYMM key
                ' only when both its year and its month are numeric. A null column gives ""
                ' through ToString and fails that check. A period without a key gets "" and its
                ' branch below cannot be chosen.
                If IsNumeric(Dr("KonkaiTargetYYYY").ToString) = True And _
                   IsNumeric(Dr("KonkaiTargetMM").ToString) = True Then
                    StrKonkaiTargetDate = MjComStringProc.P_NumFormatVB(Trim(Dr("KonkaiTargetYYYY").ToString + Space(1)), "0000") & _
                                          MjComStringProc.P_NumFormatVB(Trim(Dr("KonkaiTargetMM").ToString + Space(1)), "00")
                Else
                    StrKonkaiTargetDate = ""
                End If

                If IsNumeric(Dr("ZenkaiTargetYYYY").ToString) = True And _
                   IsNumeric(Dr("ZenkaiTargetMM").ToString) = True Then
                    StrZenkaiTargetDate = MjComStringProc.P_NumFormatVB(Trim(Dr("ZenkaiTargetYYYY").ToString + Space(1)), "0000") & _
                                          MjComStringProc.P_NumFormatVB(Trim(Dr("ZenkaiTargetMM").ToString + Space(1)), "00")
                Else
                    StrZenkaiTargetDate = ""
                End If

                If IsNumeric(Dr("ZzenkaiTargetYYYY").ToString) = True And _
                   IsNumeric(Dr("ZzenkaiTargetMM").ToString) = True Then
                    StrZzenkaiTargetDate = MjComStringProc.P_NumFormatVB(Trim(Dr("ZzenkaiTargetYYYY").ToString + Space(1)), "0000") & _
                                           MjComStringProc.P_NumFormatVB(Trim(Dr("ZzenkaiTargetMM").ToString + Space(1)), "00")
                Else
                    StrZzenkaiTargetDate = ""
                End If

                ' Stays empty unless one of the branches below is chosen.
                StrStartTargetDate = ""

                '開始年月設定されているか調べる
                'ユーザー指定売日＞今回請求年月＝今回締必要
                If StrKonkaiTargetDate <> "" And StrKonkaiTargetDate <> "000000" And StrTargetDate > StrKonkaiTargetDate Then
                    ' A chosen period produces a flag field, nine numeric fields, and the bill
                    ' day. StartZankin is appended after the If, giving twelve tab-separated
                    ' fields, the same count as the no-row result. This branch sets the flag to
                    ' "1".
                    StrStartTargetDate = "1" & vbTab
                    ' Each numeric column is passed through CDbl and back to text, so "1200.0"
                    ' comes out as "1200". A missing or non-numeric value becomes "0", which keeps
                    ' the field count fixed.
                    If IsNumeric(Trim(Dr("KonkaiMaeSeikyuKin").ToString + Space(1))) = True Then
                        StrStartTargetDate = StrStartTargetDate & CDbl(Trim(Dr("KonkaiMaeSeikyuKin").ToString + Space(1))) & vbTab
                    Else
                        StrStartTargetDate = StrStartTargetDate & "0" & vbTab
                    End If
                    If IsNumeric(Trim(Dr("KonkaiNukinKin").ToString + Space(1))) = True Then
                        StrStartTargetDate = StrStartTargetDate & CDbl(Trim(Dr("KonkaiNukinKin").ToString + Space(1))) & vbTab
                    Else
                        StrStartTargetDate = StrStartTargetDate & "0" & vbTab
                    End If
                    If IsNumeric(Trim(Dr("KonkaiKurikoshiKin").ToString + Space(1))) = True Then
                        StrStartTargetDate = StrStartTargetDate & CDbl(Trim(Dr("KonkaiKurikoshiKin").ToString + Space(1))) & vbTab
                    Else
                        StrStartTargetDate = StrStartTargetDate & "0" & vbTab
                    End If
                    If IsNumeric(Trim(Dr("KonkaiOkaiageKin").ToString + Space(1))) = True Then
                        StrStartTargetDate = StrStartTargetDate & CDbl(Trim(Dr("KonkaiOkaiageKin").ToString + Space(1))) & vbTab
                    Else
                        StrStartTargetDate = StrStartTargetDate & "0" & vbTab
                    End If

                    If IsNumeric(Trim(Dr("KonkaiSeikyuTaxKin").ToString + Space(1))) = True Then
                        StrStartTargetDate = StrStartTargetDate & CDbl(Trim(Dr("KonkaiSeikyuTaxKin").ToString + Space(1))) & vbTab
                    Else
                        StrStartTargetDate = StrStartTargetDate & "0" & vbTab
                    End If

                    If IsNumeric(Trim(Dr("KonkaiSeikyuKin").ToString + Space(1))) = True Then
                        StrStartTargetDate = StrStartTargetDate & CDbl(Trim(Dr("KonkaiSeikyuKin").ToString + Space(1))) & vbTab
                    Else
                        StrStartTargetDate = StrStartTargetDate & "0" & vbTab
                    End If

                    If IsNumeric(Trim(Dr("KonkaiTaxRitsu").ToString + Space(1))) = True Then
                        StrStartTargetDate = StrStartTargetDate & CDbl(Trim(Dr("KonkaiTaxRitsu").ToString + Space(1))) & vbTab
                    Else
                        StrStartTargetDate = StrStartTargetDate & "0" & vbTab
                    End If

                    If IsNumeric(Trim(Dr("KonkaiTaxKbn").ToString + Space(1))) = True Then
                        StrStartTargetDate = StrStartTargetDate & CDbl(Trim(Dr("KonkaiTaxKbn").ToString + Space(1))) & vbTab
                    Else
                        StrStartTargetDate = StrStartTargetDate & "0" & vbTab
                    End If

                    If IsNumeric(Trim(Dr("KonkaiTaxHasuShori").ToString + Space(1))) = True Then
                        StrStartTargetDate = StrStartTargetDate & CDbl(Trim(Dr("KonkaiTaxHasuShori").ToString + Space(1))) & vbTab
                    Else
                        StrStartTargetDate = StrStartTargetDate & "0" & vbTab
                    End If

                    ' The bill day is copied as trimmed text with no numeric check, so it may be
                    ' empty. The trailing tab keeps it separate from the StartZankin field.
                    StrStartTargetDate = StrStartTargetDate & Trim(Dr("KonkaiBillDay").ToString + Space(1)) & vbTab
                ElseIf (StrZenkaiTargetDate <> "" And StrZenkaiTargetDate <> "000000") And StrTargetDate > StrZenkaiTargetDate Then
                    ' Zenkai sets the flag to "2" and writes the same nine fields in the same
                    ' order as the Konkai branch, taken from the Zenkai columns.
                    StrStartTargetDate = "2" & vbTab
                    If IsNumeric(Trim(Dr("ZenkaiMaeSeikyuKin").ToString + Space(1))) = True Then
                        StrStartTargetDate = StrStartTargetDate & CDbl(Trim(Dr("ZenkaiMaeSeikyuKin").ToString + Space(1))) & vbTab
                    Else
                        StrStartTargetDate = StrStartTargetDate & "0" & vbTab
                    End If
                    If IsNumeric(Trim(Dr("ZenkaiNukinKin").ToString + Space(1))) = True Then
                        StrStartTargetDate = StrStartTargetDate & CDbl(Trim(Dr("ZenkaiNukinKin").ToString + Space(1))) & vbTab
                    Else
                        StrStartTargetDate = StrStartTargetDate & "0" & vbTab
                    End If
                    If IsNumeric(Trim(Dr("ZenkaiKurikoshiKin").ToString + Space(1))) = True Then
                        StrStartTargetDate = StrStartTargetDate & CDbl(Trim(Dr("ZenkaiKurikoshiKin").ToString + Space(1))) & vbTab
                    Else
                        StrStartTargetDate = StrStartTargetDate & "0" & vbTab
                    End If
                    If IsNumeric(Trim(Dr("ZenkaiOkaiageKin").ToString + Space(1))) = True Then
                        StrStartTargetDate = StrStartTargetDate & CDbl(Trim(Dr("ZenkaiOkaiageKin").ToString + Space(1))) & vbTab
                    Else
                        StrStartTargetDate = StrStartTargetDate & "0" & vbTab
                    End If

                    If IsNumeric(Trim(Dr("ZenkaiSeikyuTaxKin").ToString + Space(1))) = True Then
                        StrStartTargetDate = StrStartTargetDate & CDbl(Trim(Dr("ZenkaiSeikyuTaxKin").ToString + Space(1))) & vbTab
                    Else
                        StrStartTargetDate = StrStartTargetDate & "0" & vbTab
                    End If


                    If IsNumeric(Trim(Dr("ZenkaiSeikyuKin").ToString + Space(1))) = True Then
                        StrStartTargetDate = StrStartTargetDate & CDbl(Trim(Dr("ZenkaiSeikyuKin").ToString + Space(1))) & vbTab
                    Else
                        StrStartTargetDate = StrStartTargetDate & "0" & vbTab
                    End If

                    If IsNumeric(Trim(Dr("ZenkaiTaxRitsu").ToString + Space(1))) = True Then
                        StrStartTargetDate = StrStartTargetDate & CDbl(Trim(Dr("ZenkaiTaxRitsu").ToString + Space(1))) & vbTab
                    Else
                        StrStartTargetDate = StrStartTargetDate & "0" & vbTab
                    End If

                    If IsNumeric(Trim(Dr("ZenkaiTaxKbn").ToString + Space(1))) = True Then
                        StrStartTargetDate = StrStartTargetDate & CDbl(Trim(Dr("ZenkaiTaxKbn").ToString + Space(1))) & vbTab
                    Else
                        StrStartTargetDate = StrStartTargetDate & "0" & vbTab
                    End If

                    If IsNumeric(Trim(Dr("ZenkaiTaxHasuShori").ToString + Space(1))) = True Then
                        StrStartTargetDate = StrStartTargetDate & CDbl(Trim(Dr("ZenkaiTaxHasuShori").ToString + Space(1))) & vbTab
                    Else
                        StrStartTargetDate = StrStartTargetDate & "0" & vbTab
                    End If

                    StrStartTargetDate = StrStartTargetDate & Trim(Dr("ZenkaiBillDay").ToString + Space(1)) & vbTab
                ElseIf (StrZzenkaiTargetDate <> "" And StrZzenkaiTargetDate <> "000000") And StrTargetDate > StrZzenkaiTargetDate Then
                    ' Zzenkai also sets the flag to "2", so a caller cannot tell it from the
                    ' Zenkai case by the flag alone. Its fields come from the Zzenkai columns in
                    ' the same order.
                    StrStartTargetDate = "2" & vbTab
                    If IsNumeric(Trim(Dr("ZzenkaiMaeSeikyuKin").ToString + Space(1))) = True Then
                        StrStartTargetDate = StrStartTargetDate & CDbl(Trim(Dr("ZzenkaiMaeSeikyuKin").ToString + Space(1))) & vbTab
                    Else
                        StrStartTargetDate = StrStartTargetDate & "0" & vbTab
                    End If
                    If IsNumeric(Trim(Dr("ZzenkaiNukinKin").ToString + Space(1))) = True Then
                        StrStartTargetDate = StrStartTargetDate & CDbl(Trim(Dr("ZzenkaiNukinKin").ToString + Space(1))) & vbTab
                    Else
                        StrStartTargetDate = StrStartTargetDate & "0" & vbTab
                    End If
                    If IsNumeric(Trim(Dr("ZzenkaiKurikoshiKin").ToString + Space(1))) = True Then
                        StrStartTargetDate = StrStartTargetDate & CDbl(Trim(Dr("ZzenkaiKurikoshiKin").ToString + Space(1))) & vbTab
                    Else
                        StrStartTargetDate = StrStartTargetDate & "0" & vbTab
                    End If
                    If IsNumeric(Trim(Dr("ZzenkaiOkaiageKin").ToString + Space(1))) = True Then
                        StrStartTargetDate = StrStartTargetDate & CDbl(Trim(Dr("ZzenkaiOkaiageKin").ToString + Space(1))) & vbTab
                    Else
                        StrStartTargetDate = StrStartTargetDate & "0" & vbTab
                    End If

                    If IsNumeric(Trim(Dr("ZzenkaiSeikyuTaxKin").ToString + Space(1))) = True Then
                        StrStartTargetDate = StrStartTargetDate & CDbl(Trim(Dr("ZzenkaiSeikyuTaxKin").ToString + Space(1))) & vbTab
                    Else
                        StrStartTargetDate = StrStartTargetDate & "0" & vbTab
                    End If

                    If IsNumeric(Trim(Dr("ZzenkaiSeikyuKin").ToString + Space(1))) = True Then
                        StrStartTargetDate = StrStartTargetDate & CDbl(Trim(Dr("ZzenkaiSeikyuKin").ToString + Space(1))) & vbTab
                    Else
                        StrStartTargetDate = StrStartTargetDate & "0" & vbTab
                    End If

                    If IsNumeric(Trim(Dr("ZzenkaiTaxRitsu").ToString + Space(1))) = True Then
                        StrStartTargetDate = StrStartTargetDate & CDbl(Trim(Dr("ZzenkaiTaxRitsu").ToString + Space(1))) & vbTab
                    Else
                        StrStartTargetDate = StrStartTargetDate & "0" & vbTab
                    End If

                    If IsNumeric(Trim(Dr("ZzenkaiTaxKbn").ToString + Space(1))) = True Then
                        StrStartTargetDate = StrStartTargetDate & CDbl(Trim(Dr("ZzenkaiTaxKbn").ToString + Space(1))) & vbTab
                    Else
                        StrStartTargetDate = StrStartTargetDate & "0" & vbTab
                    End If

                    If IsNumeric(Trim(Dr("ZzenkaiTaxHasuShori").ToString + Space(1))) = True Then
                        StrStartTargetDate = StrStartTargetDate & CDbl(Trim(Dr("ZzenkaiTaxHasuShori").ToString + Space(1))) & vbTab
                    Else
                        StrStartTargetDate = StrStartTargetDate & "0" & vbTab
                    End If
                    StrStartTargetDate = StrStartTargetDate & Trim(Dr("ZzenkaiBillDay").ToString + Space(1)) & vbTab
                End If

                ' StartZankin is appended in every case where a row was found. When no period
                ' qualified, StrStartTargetDate is "", and the result is this single field with no
                ' flag and no tabs.
                If IsNumeric(Trim(Dr("StartZankin").ToString + Space(1))) = True Then
                    StrOutDef = StrStartTargetDate & (CDbl(Trim(Dr("StartZankin").ToString + Space(1))))
                Else
                    StrOutDef = StrStartTargetDate & ("0")
                End If
            Else
                ' No row exists for the customer, so the result is the eleven default fields plus
                ' a twelfth "0".
                StrOutDef = StrOutDef & "0"
            End If

        Catch Exp As Exception
            ' The exception is only reported. StrOutDef keeps the eleven-field default unless it
            ' was already reassigned, and the function still closes the reader and returns
            ' normally.
            ComMjMsgBox.S_MsgBox(Exp.Message.ToString & vbCrLf & "P_GetTransDtUrikakeDataBefore", "S", 1)
        End Try

        ' These run after the Try, so the reader and command are released whether or not reading
        ' failed, and before the connection itself is closed.
        Dr.Close()
        Cm.Dispose()

        'DB CLOSE
        If BlnCloseFlg = True Then
            ComMjOLE.S_JetMdbCloseDataMdbRO()
        End If

        Return StrOutDef
    End Function

    ' ********************************************************************************
    '  機能      :与信管理掛売データより取得処理
    '
    '  返り値    :String
    '
    '  機能説明  :得意先コードを基に掛売データより今回請求額を取得します。
    '  備考      :
    ' ********************************************************************************

    Public Function P_GetTransDtUrikakeDataKonKaiSeikyuKin(ByVal InStrCustomerCd As String) As String

        Dim Cm As OleDbCommand
        Dim Dr As OleDbDataReader
        Dim StrSql As String
        Dim StrTbl As String
        Dim StrStartTargetDate As String
        Dim StrZenkaiTargetDate As String
        Dim Stri As String

        Dim StrOutDef As String
        Dim BlnCloseFlg As Boolean

        ' Returned on every failure path and whenever the column is empty or non-numeric.
        StrOutDef = "0"

        ' The added space makes a Nothing code trim to "", which IsNumeric rejects.
        If IsNumeric(Trim(InStrCustomerCd & Space(1))) = False Then
            Return StrOutDef
        End If

        'DB OPEN
        BlnCloseFlg = False
        ' Same open-if-needed pattern as above: the connection is closed at the end only when this
        ' call opened it.
        If ComMjOLE.PubBlnOpenModeDataRo = False Then
            If ComMjOLE.P_JetMdbOpenDataMDBRO(True) = False Then
                ComMjMsgBox.S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                Return StrOutDef
            End If
            BlnCloseFlg = True
        End If

        StrSql = "SELECT * "

        If ComMjVariable.PubIntProductOfKind = 2 Then
            StrTbl = "FROM TblDtUrikakeDataHan "
        Else
            StrTbl = "FROM TblDtUrikakeDataCP8 "
        End If

        ' StrStartTargetDate and StrZenkaiTargetDate hold the WHERE clause and the terminator
        ' here. The query is the same single-customer SELECT as in P_GetTransDtUrikakeDataBefore.
        StrStartTargetDate = "WHERE (CustomerCd = " & CInt(InStrCustomerCd) & ") "
        StrZenkaiTargetDate = ";"
        Stri = StrSql & StrTbl & StrStartTargetDate & StrZenkaiTargetDate

        Cm = New OleDbCommand(Stri, ComMjOLE.PubCnDatRo)
        Dr = Cm.ExecuteReader()

        Try
            Dr.Read()

            If Dr.HasRows = True Then

                ' The value is returned as the column's trimmed text without CDbl, so "1200.0"
                ' stays "1200.0", unlike the summary function. Exit Try only leaves the block, and
                ' the cleanup below still runs.
                If IsNumeric(Trim(Dr("KonkaiSeikyuKin").ToString + Space(1))) = True Then
                    StrOutDef = Trim(Dr("KonkaiSeikyuKin").ToString & "")
                    Exit Try
                End If
            End If

        Catch Exp As Exception
            ' The error is shown with the label P_GetTransDtUrikakeDataBefore, and the result
            ' stays "0".
            ComMjMsgBox.S_MsgBox(Exp.Message.ToString & vbCrLf & "P_GetTransDtUrikakeDataBefore", "S", 1)
        End Try


        Dr.Close()
        Cm.Dispose()

        'DB CLOSE
        If BlnCloseFlg = True Then
            ComMjOLE.S_JetMdbCloseDataMdbRO()
        End If

        Return StrOutDef
    End Function

    ''' ********************************************************************************
    '''  機能      :与信管理掛売データより取得処理
    '''
    '''  返り値    :Boolean
    '''
    '''  機能説明  :得意先コードを基に掛売データより取得処理を行います。
    '''
    '''  備考      :
    ''' ********************************************************************************
    Public Function P_GetTransDtUrikakeDataALL(ByVal InStrCustomerCd As String, _
                                               ByRef OutStrTbl() As String) As Boolean

        Dim Cm As OleDbCommand
        Dim Dr As OleDbDataReader
        Dim StrSql As String
        Dim StrTbl As String
        Dim StrStartTargetDate As String
        Dim StrZenkaiTargetDate As String
        Dim Stri As String
        Dim Intj As Integer
        Dim BlnCloseFlg As Boolean

        ' Stays False until all 53 columns of a found row have been copied.
        P_GetTransDtUrikakeDataALL = False
        ' The output array is replaced with 53 entries (indexes 0 to 52) before any check. On
        ' every False return the caller's earlier contents are therefore gone, and the entries are
        ' Nothing unless filled below.
        ReDim OutStrTbl(52)

        If IsNumeric(Trim(InStrCustomerCd & Space(1))) = False Then
            Exit Function
        End If

        'DB OPEN
        BlnCloseFlg = False
        ' Opens the connection only if it is not already open. A failed open returns False with
        ' the array already reset.
        If ComMjOLE.PubBlnOpenModeDataRo = False Then
            If ComMjOLE.P_JetMdbOpenDataMDBRO(True) = False Then
                ComMjMsgBox.S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                Exit Function
            End If
            BlnCloseFlg = True
        End If

        StrSql = "SELECT * "

        If ComMjVariable.PubIntProductOfKind = 2 Then
            StrTbl = "FROM TblDtUrikakeDataHan "
        Else
            StrTbl = "FROM TblDtUrikakeDataCP8 "
        End If

        StrStartTargetDate = "WHERE (CustomerCd = " & CInt(InStrCustomerCd) & ") "
        StrZenkaiTargetDate = ";"
        Stri = StrSql & StrTbl & StrStartTargetDate & StrZenkaiTargetDate

        Cm = New OleDbCommand(Stri, ComMjOLE.PubCnDatRo)
        Dr = Cm.ExecuteReader()

        Try
            Dr.Read()

            If Dr.HasRows = True Then
                ' Columns are copied by position from SELECT *, so indexes 0 to 52 follow the
                ' table's column order, not its column names. Each value becomes text through
                ' ToString. If the table has fewer than 53 columns, the out-of-range read throws,
                ' the message is shown, the result stays False, and the array keeps the columns
                ' copied so far.
                For Intj = 0 To 52
                    OutStrTbl(Intj) = Dr(Intj).ToString
                Next
                P_GetTransDtUrikakeDataALL = True
                Exit Try
            End If
        Catch Exp As Exception
            ComMjMsgBox.S_MsgBox(Exp.Message.ToString & vbCrLf & "P_GetTransDtUrikakeDataALL", "S", 1)
        End Try

        ' The function has no Return statement, so its result is the value last assigned to
        ' P_GetTransDtUrikakeDataALL.
        Dr.Close()
        Cm.Dispose()

        'DB CLOSE
        If BlnCloseFlg = True Then
            ComMjOLE.S_JetMdbCloseDataMdbRO()
        End If

    End Function

End Module
