' Builds one tab-separated line of receivable (売掛) figures for a customer and a target year/month.
' It reads that customer's row from a receivables table in a read-only database. The row holds
' three billing periods side by side, in Konkai, Zenkai and Zzenkai columns. The target period
' picks which set is copied, and the first output field ("1" or "2") marks whether it was the
' Konkai period or an earlier one. The function opens the read-only database only when it is not
' already open, and closes it again only in that case. A non-numeric customer code, an open
' failure, a missing row and an exception each still return a string rather than raising.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Module MjComTranslator
    '*********************************************************************************
    '*  Module Name    : P_GetTransDtUrikakeData
    '*  Function Out   : Transfer Char 売掛データ
    '*  Arg            : String Input    InStrCustomerCd   : 
    '*  Arg            : String Input    InStrTargetYYYY   : 
    '*  Arg            : String Input    InStrTargetMM     : 
    '*********************************************************************************
    Public Function P_GetTransDtUrikakeData(ByVal InStrCustomerCd As String, ByVal InStrTargetYYYY As String, ByVal InStrTargetMM As String) As String

        ' True only when this call opened the read-only database itself; the close at the end
        ' checks it, so a connection the caller already had open is left open.
        Dim MODEFlag As Boolean 'OPEN MODE READ ON/OFF
        Dim strSQL As String ' SQL文
        Dim strSELECT As String ' SQL（SELECT)文
        Dim strFROM As String ' SQL（FROM)文
        Dim strWHERE As String ' SQL（WHERE)文
        Dim strORDERBY As String ' SQL（ORDERBY)文
        Dim PstrFieldSet As String

        ' Year and month of each of the three periods read from the row. Each is 0 when its column
        ' is empty or not numeric, so a blank period can only match a target of year 0, month 0.
        Dim PBytKonkaiTargetMM As Integer
        Dim PIntKonkaiTargetYYYY As Integer
        Dim PBytZenkaiTargetMM As Integer
        Dim PIntZenkaiTargetYYYY As Integer
        Dim PBytZzenkaiTargetMM As Integer
        Dim PIntZzenkaiTargetYYYY As Integer

        ' Declared outside the Try so the cleanup after End Try can reach them; they stay Nothing
        ' when the failure comes before they are assigned.
        Dim adoDtTrans As OleDbDataReader
        Dim cmdDtTrans As OleDbCommand
        Dim strFieldDivision As String
        Dim strFieldMsg As String
        Dim intBtnDiv As Integer

        Dim strFieldSeikyuKin As String '13 　請求金額
        Dim strFieldNyukinKin As String '14 　入金金額
        Dim strFieldTaxKin As String '15 　消費税額
        Dim strFieldZankiKin As String '16 　残金額


        '  未加工データの場合の編集はこの関数で行う
        P_GetTransDtUrikakeData = "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab
        ' The default is nine "0" fields, each followed by a tab, so any field appended later
        ' becomes the tenth. The caller gets exactly this when the customer code is not numeric or
        ' the database cannot be opened. It is also the base for the no-row and before-Zzenkai
        ' results.
        P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab

        ' 顧客コードが数値でない（登録されていない）はこの機能の実行をしない
        If Not IsNumeric(Trim(InStrCustomerCd & Space(1))) Then Exit Function

        MODEFlag = False
        ' When PubBlnOpenModeDataRo is already True, nothing is opened here and the query runs on
        ' the existing PubCnDatRo.
        If PubBlnOpenModeDataRo = False Then
            If P_JetMdbOpenDataMDBRO() = False Then
                ' On open failure the message goes out through S_MsgBox and the function returns
                ' the nine-zero default; MODEFlag is still False, so nothing is closed.
                strFieldMsg = "データベースOPENエラー" & vbCrLf & "処理を中止します。"
                strFieldDivision = "S"
                intBtnDiv = 1
                S_MsgBox(strFieldMsg, strFieldDivision, intBtnDiv)
                '処理を中止します。
                Exit Function
            End If
            MODEFlag = True
        End If

        ' 請求データ取得
        strSELECT = "SELECT * "
        ' Only a PubIntProductOfKind of exactly 2 selects the Han table; any other value uses the
        ' CP8 table. Both tables need the same column names because the reading code below is
        ' shared.
        If PubIntProductOfKind = 2 Then
            strFROM = "FROM TblDtUrikakeDataHan "
        Else
            strFROM = "FROM TblDtUrikakeDataCP8 "
        End If
        Try
        ' CInt rounds a fractional code, so "12.5" queries customer 12. A value outside the
        ' Integer range throws here, inside the Try.
        strWHERE = "WHERE (CustomerCd = " & CInt(InStrCustomerCd) & ") "
        ' There is no ORDER BY clause, only the terminator. Only one row is read, so if several
        ' rows share the customer code, the first one the provider returns is used.
        strORDERBY = ";"
        strSQL = strSELECT & strFROM & strWHERE & strORDERBY

        cmdDtTrans = New OleDbCommand(strSQL, PubCnDatRo)
        ' Errors from ExecuteReader are also covered by the Catch, as is the reading below.
        adoDtTrans = cmdDtTrans.ExecuteReader
            ' The Boolean from Read is ignored and HasRows decides instead; HasRows reflects
            ' whether the result set has any row at all.
            adoDtTrans.Read()
            If adoDtTrans.HasRows Then '1件でもあった場合

                '今回年
                If IsNumeric(adoDtTrans.Item("KonkaiTargetYYYY").ToString) = True Then
                    PIntKonkaiTargetYYYY = CInt(adoDtTrans.Item("KonkaiTargetYYYY").ToString)
                Else
                    PIntKonkaiTargetYYYY = 0
                End If
                '今回月
                If IsNumeric(adoDtTrans.Item("KonkaiTargetMM").ToString) = True Then
                    PBytKonkaiTargetMM = CInt(adoDtTrans.Item("KonkaiTargetMM").ToString)
                Else
                    PBytKonkaiTargetMM = 0
                End If

                '前回
                '年
                If IsNumeric(adoDtTrans.Item("ZenkaiTargetYYYY").ToString) = True Then
                    PIntZenkaiTargetYYYY = CInt(adoDtTrans.Item("ZenkaiTargetYYYY").ToString)
                Else
                    PIntZenkaiTargetYYYY = 0
                End If
                '月
                If IsNumeric(adoDtTrans.Item("ZenkaiTargetMM").ToString) = True Then
                    PBytZenkaiTargetMM = CInt(adoDtTrans.Item("ZenkaiTargetMM").ToString)
                Else
                    PBytZenkaiTargetMM = 0
                End If

                '前々回
                '年
                If IsNumeric(adoDtTrans.Item("ZzenkaiTargetYYYY").ToString) = True Then
                    PIntZzenkaiTargetYYYY = CInt(adoDtTrans.Item("ZzenkaiTargetYYYY").ToString)
                Else
                    PIntZzenkaiTargetYYYY = 0
                End If
                '月
                If IsNumeric(adoDtTrans.Item("ZzenkaiTargetMM").ToString) = True Then
                    PBytZzenkaiTargetMM = CInt(adoDtTrans.Item("ZzenkaiTargetMM").ToString)
                Else
                    PBytZzenkaiTargetMM = 0
                End If

                '今回の請求書発行の場合の編集
                If CInt(InStrTargetYYYY) = PIntKonkaiTargetYYYY And CInt(InStrTargetMM) = PBytKonkaiTargetMM Then

                    ' Marker "1" starts an 11-field result: the marker, nine numeric fields each
                    ' ending in a tab, then the closing day. The closing day has no trailing tab,
                    ' and no opening-balance field follows.
                    P_GetTransDtUrikakeData = "1" & vbTab

                    ' 2.前月御請求額
                    If IsNumeric(Trim(adoDtTrans.Item("KonkaiMaeSeikyuKin").ToString & Space(1))) Then
                        ' Trim(value & Space(1)) turns DBNull, whose ToString is an empty string,
                        ' into "", which IsNumeric rejects, so the field becomes "0". Numbers pass
                        ' through CDbl and back to text, so "1500.00" is written as "1500", in the
                        ' current culture's number format.
                        P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & CDbl(Trim(adoDtTrans.Item("KonkaiMaeSeikyuKin").ToString & Space(1))) & vbTab
                    Else
                        P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & "0" & vbTab
                    End If

                    ' 3.お入金額
                    If IsNumeric(Trim(adoDtTrans.Item("KonkaiNukinKin").ToString & Space(1))) Then
                        P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & CDbl(Trim(adoDtTrans.Item("KonkaiNukinKin").ToString & Space(1))) & vbTab
                    Else
                        P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & "0" & vbTab
                    End If

                    ' 4.繰越額（2,－3,）
                    If IsNumeric(Trim(adoDtTrans.Item("KonkaiKurikoshiKin").ToString & Space(1))) Then
                        P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & CDbl(Trim(adoDtTrans.Item("KonkaiKurikoshiKin").ToString & Space(1))) & vbTab
                    Else
                        P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & "0" & vbTab
                    End If

                    ' 5.今月御買上額（税抜き）
                    If IsNumeric(Trim(adoDtTrans.Item("KonkaiOkaiageKin").ToString & Space(1))) Then
                        P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & CDbl(Trim(adoDtTrans.Item("KonkaiOkaiageKin").ToString & Space(1))) & vbTab
                    Else
                        P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & "0" & vbTab
                    End If

                    ' 6.請求消費税額
                    If IsNumeric(Trim(adoDtTrans.Item("KonkaiSeikyuTaxKin").ToString & Space(1))) Then
                        P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & CDbl(Trim(adoDtTrans.Item("KonkaiSeikyuTaxKin").ToString & Space(1))) & vbTab
                    Else
                        P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & "0" & vbTab
                    End If

                    ' 7.今回御請求額（5,＋6,）
                    If IsNumeric(Trim(adoDtTrans.Item("KonkaiSeikyuKin").ToString & Space(1))) Then
                        ' Fields 4 and 7 are copied from their own stored columns; this code does
                        ' not compute them from the other fields, so they agree with fields 2, 3,
                        ' 5 and 6 only as far as the stored data does.
                        P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & CDbl(Trim(adoDtTrans.Item("KonkaiSeikyuKin").ToString & Space(1))) & vbTab
                    Else
                        P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & "0" & vbTab
                    End If

                    ' 8.消費税率
                    If IsNumeric(Trim(adoDtTrans.Item("KonkaiTaxRitsu").ToString & Space(1))) Then
                        P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & CDbl(Trim(adoDtTrans.Item("KonkaiTaxRitsu").ToString & Space(1))) & vbTab
                    Else
                        P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & "0" & vbTab
                    End If

                    ' 8.1 消費税区分
                    If IsNumeric(Trim(adoDtTrans.Item("KonkaiTaxKbn").ToString & Space(1))) Then
                        ' The tax division also passes through CDbl, so a stored "01" is written
                        ' as "1".
                        P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & CDbl(Trim(adoDtTrans.Item("KonkaiTaxKbn").ToString & Space(1))) & vbTab
                    Else
                        P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & "0" & vbTab
                    End If

                    ' 8.2 消費税率端数処理
                    If IsNumeric(Trim(adoDtTrans.Item("KonkaiTaxHasuShori").ToString & Space(1))) Then
                        P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & CDbl(Trim(adoDtTrans.Item("KonkaiTaxHasuShori").ToString & Space(1))) & vbTab
                    Else
                        P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & "0" & vbTab
                    End If
                    ' 9.締日
                    P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & Trim(adoDtTrans.Item("KonkaiBillDay").ToString & Space(1))

                    '前回の請求書発行の場合の編集
                ElseIf CInt(InStrTargetYYYY) = PIntZenkaiTargetYYYY And CInt(InStrTargetMM) = PBytZenkaiTargetMM Then

                    ' Same 11-field layout as the Konkai case, filled from the Zenkai columns and
                    ' marked "2".
                    P_GetTransDtUrikakeData = "2" & vbTab

                    ' 2.前月御請求額
                    If IsNumeric(Trim(adoDtTrans.Item("ZenkaiMaeSeikyuKin").ToString & Space(1))) Then
                        P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & CDbl(Trim(adoDtTrans.Item("ZenkaiMaeSeikyuKin").ToString & Space(1))) & vbTab
                    Else
                        P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & "0" & vbTab
                    End If

                    ' 3.お入金額
                    If IsNumeric(Trim(adoDtTrans.Item("ZenkaiNukinKin").ToString & Space(1))) Then
                        P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & CDbl(Trim(adoDtTrans.Item("ZenkaiNukinKin").ToString & Space(1))) & vbTab
                    Else
                        P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & "0" & vbTab
                    End If

                    ' 4.繰越額（2,－3,）
                    If IsNumeric(Trim(adoDtTrans.Item("ZenkaiKurikoshiKin").ToString & Space(1))) Then
                        P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & CDbl(Trim(adoDtTrans.Item("ZenkaiKurikoshiKin").ToString & Space(1))) & vbTab
                    Else
                        P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & "0" & vbTab
                    End If

                    ' 5.今月御買上額（税抜き）
                    If IsNumeric(Trim(adoDtTrans.Item("ZenkaiOkaiageKin").ToString & Space(1))) Then
                        P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & CDbl(Trim(adoDtTrans.Item("ZenkaiOkaiageKin").ToString & Space(1))) & vbTab
                    Else
                        P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & "0" & vbTab
                    End If

                    ' 6.請求消費税額
                    If IsNumeric(Trim(adoDtTrans.Item("ZenkaiSeikyuTaxKin").ToString & Space(1))) Then
                        P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & CDbl(Trim(adoDtTrans.Item("ZenkaiSeikyuTaxKin").ToString & Space(1))) & vbTab
                    Else
                        P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & "0" & vbTab
                    End If

                    ' 7.今回御請求額（5,＋6,）
                    If IsNumeric(Trim(adoDtTrans.Item("ZenkaiSeikyuKin").ToString & Space(1))) Then
                        P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & CDbl(Trim(adoDtTrans.Item("ZenkaiSeikyuKin").ToString & Space(1))) & vbTab
                    Else
                        P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & "0" & vbTab
                    End If

                    ' 8.消費税率
                    If IsNumeric(Trim(adoDtTrans.Item("ZenkaiTaxRitsu").ToString & Space(1))) Then
                        P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & CDbl(Trim(adoDtTrans.Item("ZenkaiTaxRitsu").ToString & Space(1))) & vbTab
                    Else
                        P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & "0" & vbTab
                    End If

                    ' 8.1 消費税区分
                    If IsNumeric(Trim(adoDtTrans.Item("ZenkaiTaxKbn").ToString & Space(1))) Then
                        P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & CDbl(Trim(adoDtTrans.Item("ZenkaiTaxKbn").ToString & Space(1))) & vbTab
                    Else
                        P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & "0" & vbTab
                    End If

                    ' 8.2 消費税率端数処理
                    If IsNumeric(Trim(adoDtTrans.Item("ZenkaiTaxHasuShori").ToString & Space(1))) Then
                        P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & CDbl(Trim(adoDtTrans.Item("ZenkaiTaxHasuShori").ToString & Space(1))) & vbTab
                    Else
                        P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & "0" & vbTab
                    End If

                    ' 9.締日
                    P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & Trim(adoDtTrans.Item("ZenkaiBillDay").ToString & Space(1))

                Else
                    ' Year and month are compared together as one period. When the target is
                    ' earlier than the Zzenkai period the test fails. Output is then the
                    ' nine-zero default plus the opening balance: 10 fields. When the test passes,
                    ' marker "2", nine numeric fields, the closing day plus a tab, and the opening
                    ' balance give 12 fields. The marker alone does not tell this case from the
                    ' previous-period case; only the extra trailing field does.
                    If CInt(InStrTargetYYYY) * 100 + CInt(InStrTargetMM) >= PIntZzenkaiTargetYYYY * 100 + PBytZzenkaiTargetMM Then
                        '今回分と前回分が連続していなかった場合

                        P_GetTransDtUrikakeData = "2" & vbTab

                        ' 2.前月御請求額
                        If IsNumeric(Trim(adoDtTrans.Item("ZzenkaiMaeSeikyuKin").ToString & Space(1))) Then
                            ' A target that matches neither Konkai nor Zenkai but is at or after
                            ' the Zzenkai period lands here, even one later than Konkai, and gets
                            ' the Zzenkai figures. Unlike the other two branches, the closing day
                            ' here ends with a tab, because the opening balance follows.
                            P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & CDbl(Trim(adoDtTrans.Item("ZzenkaiMaeSeikyuKin").ToString & Space(1))) & vbTab
                        Else
                            P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & "0" & vbTab
                        End If

                        ' 3.お入金額
                        If IsNumeric(Trim(adoDtTrans.Item("ZzenkaiNukinKin").ToString & Space(1))) Then
                            P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & CDbl(Trim(adoDtTrans.Item("ZzenkaiNukinKin").ToString & Space(1))) & vbTab
                        Else
                            P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & "0" & vbTab
                        End If

                        ' 4.繰越額（2,－3,）
                        If IsNumeric(Trim(adoDtTrans.Item("ZzenkaiKurikoshiKin").ToString & Space(1))) Then
                            P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & CDbl(Trim(adoDtTrans.Item("ZzenkaiKurikoshiKin").ToString & Space(1))) & vbTab
                        Else
                            P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & "0" & vbTab
                        End If

                        ' 5.今月御買上額（税抜き）
                        If IsNumeric(Trim(adoDtTrans.Item("ZzenkaiOkaiageKin").ToString & Space(1))) Then
                            P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & CDbl(Trim(adoDtTrans.Item("ZzenkaiOkaiageKin").ToString & Space(1))) & vbTab
                        Else
                            P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & "0" & vbTab
                        End If

                        ' 6.請求消費税額
                        If IsNumeric(Trim(adoDtTrans.Item("ZzenkaiSeikyuTaxKin").ToString & Space(1))) Then
                            P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & CDbl(Trim(adoDtTrans.Item("ZzenkaiSeikyuTaxKin").ToString & Space(1))) & vbTab
                        Else
                            P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & "0" & vbTab
                        End If

                        ' 7.今回御請求額（5,＋6,）
                        If IsNumeric(Trim(adoDtTrans.Item("ZzenkaiSeikyuKin").ToString & Space(1))) Then
                            P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & CDbl(Trim(adoDtTrans.Item("ZzenkaiSeikyuKin").ToString & Space(1))) & vbTab
                        Else
                            P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & "0" & vbTab
                        End If

                        ' 8.消費税率
                        If IsNumeric(Trim(adoDtTrans.Item("ZzenkaiTaxRitsu").ToString & Space(1))) Then
                            P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & CDbl(Trim(adoDtTrans.Item("ZzenkaiTaxRitsu").ToString & Space(1))) & vbTab
                        Else
                            P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & "0" & vbTab
                        End If

                        ' 8.1 消費税区分
                        If IsNumeric(Trim(adoDtTrans.Item("ZzenkaiTaxKbn").ToString & Space(1))) Then
                            P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & CDbl(Trim(adoDtTrans.Item("ZzenkaiTaxKbn").ToString & Space(1))) & vbTab
                        Else
                            P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & "0" & vbTab
                        End If

                        ' 8.2 消費税率端数処理
                        If IsNumeric(Trim(adoDtTrans.Item("ZzenkaiTaxHasuShori").ToString & Space(1))) Then
                            P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & CDbl(Trim(adoDtTrans.Item("ZzenkaiTaxHasuShori").ToString & Space(1))) & vbTab
                        Else
                            P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & "0" & vbTab
                        End If

                        ' 9.締日
                        P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & Trim(adoDtTrans.Item("ZzenkaiBillDay").ToString & Space(1)) & vbTab

                    End If
                    '  1.今期繰越額
                    If IsNumeric(Trim(adoDtTrans.Item("StartZankin").ToString & Space(1))) Then
                        ' StartZankin is appended whichever way the Zzenkai test went, as the last
                        ' field with no trailing tab. Example: target year 7, month 3 gives 703,
                        ' and Zzenkai year 7, month 1 gives 701. Since 703 >= 701, the result is
                        ' marker "2", the Zzenkai figures and StartZankin. Target year 6, month 12
                        ' gives 612, below 701, so the nine zeros are followed only by
                        ' StartZankin.
                        P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & CDbl(Trim(adoDtTrans.Item("StartZankin").ToString & Space(1)))
                    Else
                        P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & "0"
                    End If
                End If
            Else
                ' No row for the customer: nine zeros plus one more "0", ten fields in all. This
                ' has the same shape as the before-Zzenkai result with a zero balance.
                P_GetTransDtUrikakeData = P_GetTransDtUrikakeData & "0"
            End If

        Catch ex As Exception
            ' Only the exception message and the function name are shown. The return value is
            ' whatever had been built when the error struck, so an error in the middle of a branch
            ' returns a partly built line.
            strFieldDivision = "S"
            intBtnDiv = 1
            strFieldMsg = ex.Message.ToString & vbCrLf & "P_GetTransDtUrikakeData"
            S_MsgBox(strFieldMsg, strFieldDivision, intBtnDiv)
        End Try

        ' This runs after the Catch has handled any error, so the reader and command are always
        ' released when they were created.
        If adoDtTrans IsNot Nothing Then adoDtTrans.Close()
        If cmdDtTrans IsNot Nothing Then cmdDtTrans.Dispose()

        ' Closes the read-only database only if this call opened it, after the reader and command
        ' have been released.
        If MODEFlag = True Then S_JetMdbCloseDataMdbRO()

    End Function

End Module
