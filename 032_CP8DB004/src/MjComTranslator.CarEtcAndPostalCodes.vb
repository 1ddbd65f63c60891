' Looks up rows in a general-purpose master table and in postal-code and city tables over OLE DB,
' and turns them into display strings, codes or TAB-separated field sets. Each lookup checks a
' shared open flag for its database. When that database is not already open, the lookup opens it,
' runs one query, reads the first row and closes it again; otherwise it reuses the open connection
' and leaves it open. P_GetTransTblMfCarEtc feeds the accessory and tax-rate helpers, which split
' its TAB-joined output. Option Strict Off lets several lines assign strings to Integer values and
' concatenate reader items as objects.
Option Strict Off
Option Explicit On
Partial Module MjComTranslator

    '********************************************************************************
    '*　関数名　：　Public Function P_GetTransTblMfCarEtc() As String               *
    '*　引数　　：　InGrpKey       :   Integer                                     *
    '*　　　　　：　InDtlKey       :   Integer                                     *
    '*　　　　　：　OutField       :   Integer                                     *
    '* 　戻り値　：　String                                                         *
    '* 　機能　　：　汎用データを を取得する処理　　                           *
    '******************************************************************************

    Function P_GetTransTblMfCarEtc(ByVal InIntGrpKey As Integer, ByVal InIntDtlKey As Integer, ByVal InIntOutField As Integer) As String
        ' Records whether this call opened the read-only data database itself, so that only such a
        ' call closes it again and a connection already held open by a caller is left alone.
        Dim blnOpenMode As Boolean

        Dim cn As Data.OleDb.OleDbCommand

        Dim dr As Data.OleDb.OleDbDataReader

        Dim strSqlMainTRORData, strSqlTRORData, strSqlWhere, strSqlSortTRORData As String

        Dim strRet As String

        strRet = ""

        If Not IsNumeric(Trim(CStr(InIntGrpKey) & Space(1))) Or Not IsNumeric(Trim(CStr(InIntDtlKey) & Space(1))) Then
            GoTo P_GetTransTblMfCarEtc_Exit
        End If

        blnOpenMode = False

        ' PubBlnOpenModeDataRo tells whether PubCnDatRo is already open. The query below runs on
        ' PubCnDatRo either way, so when opening fails the function must leave before reaching it,
        ' returning an empty string.
        If Not PubBlnOpenModeDataRo = True Then
            If Not P_JetMdbOpenDataMDBRO() Then

                Call S_MsgBox("データベースOPENエラー" & vbCrLf & _
                               "処理を中止します。", "S", 1)

                GoTo P_GetTransTblMfCarEtc_Exit
            End If

            blnOpenMode = True

        End If


        strSqlMainTRORData = "SELECT TblMfCarEtc.* "
        strSqlTRORData = "FROM " & "TblMfCarEtc "

        ' Keys are inserted as Integer text, so GrpCd 2000 and DtlKey 3 give WHERE (GrpCd = 2000)
        ' and (DtlKey = 3).
        strSqlWhere = "WHERE " & _
                            "(GrpCd = " & CStr(InIntGrpKey) & ") and " & _
                     "(DtlKey = " & CStr(InIntDtlKey) & ") "


        strSqlTRORData = strSqlMainTRORData & strSqlTRORData & strSqlWhere
        cn = New Data.OleDb.OleDbCommand(strSqlTRORData, PubCnDatRo)

        dr = cn.ExecuteReader()

        Try

            ' Only the first matching row is used; HasRows, not the result of Read, decides
            ' between the found and not-found branches.
            dr.Read()

            If dr.HasRows Then

                ' InIntOutField picks the column or column set to return; a value outside 0 to 10
                ' leaves the result as an empty string.
                Select Case InIntOutField

                    Case 0
                        ' For group 4010, detail 1 a blank Name1 becomes "1" and a non-blank one
                        ' is trimmed; every other key pair returns Name1 untrimmed.
                        If InIntGrpKey = 4010 And InIntDtlKey = 1 Then
                            If Trim(dr.Item("Name1").ToString & "") = "" Then
                                strRet = "1"
                            Else
                                strRet = Trim(dr.Item("Name1").ToString & "")
                            End If
                        Else
                            strRet = dr.Item("Name1").ToString & ""
                        End If

                    Case 1
                        strRet = dr.Item("Name2").ToString & ""

                    Case 2
                        strRet = dr.Item("Kingaku").ToString & ""

                    Case 3
                        strRet = dr.Item("Suryo").ToString & ""

                    Case 4
                        strRet = dr.Item("YobiTxt").ToString & ""

                    Case 5
                        strRet = dr.Item("YobiDbl").ToString & ""

                    Case 6
                        strRet = dr.Item("SORT_ID").ToString & ""

                    ' Joins Name1, Kingaku and Suryo with TAB, for example "Blanket" TAB "500" TAB
                    ' "2"; P_GetTransAccessries splits exactly this three-field form.
                    Case 7   '備品名＋金額＋数量
                        strRet = dr.Item("Name1").ToString & Chr(9) & _
                                 dr.Item("Kingaku").ToString & Chr(9) & _
                                 dr.Item("Suryo").ToString

                    ' Joins Suryo, Kingaku and YobiDbl with TAB in that order; P_GetZeiritu reads
                    ' these three fields as rate, tax handling code and rounding code.
                    Case 8   '寝具数量＋金額(金額の変わりに一日金額　なし)
                        strRet = dr.Item("Suryo").ToString & Chr(9) & _
                                 dr.Item("Kingaku").ToString & Chr(9) & _
                                 dr.Item("YobiDbl").ToString

                    Case 9    'Name2が設定されていれば　「Name１(Name2)」の形式を出力、 なければ　Name1のみを出力
                        ' Name2 plus a space trims to empty only when Name2 is blank; otherwise
                        ' the output looks like "A  (B)", with two spaces before the parenthesis.
                        If Trim(dr.Item("Name2").ToString + Space(1)) <> "" Then
                            strRet = dr.Item("Name1").ToString & "  (" & dr.Item("Name2").ToString & ")"
                        Else
                            strRet = dr.Item("Name1").ToString & ""
                        End If

                    ' Mode 10 reports existence: "1" here, and "0" in the not-found branch.
                    Case 10
                        strRet = "1"

                End Select
            Else
                ' Not-found defaults: text modes give an empty string, or "1" for group 4010,
                ' detail 1. Numeric modes give "0". Mode 7 keeps the three-field TAB shape with
                ' zero amounts so callers can still split it. Mode 8 has no default here and
                ' yields an empty string.
                Select Case InIntOutField

                    Case 0, 1, 4, 9
                        If InIntGrpKey = 4010 And InIntDtlKey = 1 Then
                            strRet = "1"
                        Else
                            strRet = ""
                        End If

                    Case 2, 3, 5, 6
                        strRet = "0"

                    Case 7
                        strRet = Chr(9) & "0" & Chr(9) & "0"

                    Case 10
                        strRet = "0"

                End Select
            End If

        Catch ex As Exception

            ' A read error is shown, and the result keeps whatever was assigned before the
            ' failure, normally an empty string.
            Call S_MsgBox(ex.Message.ToString & vbCrLf & _
                          "P_GetTransTblMfCarEtc", "S", 1)

        End Try

        ' The reader is closed before the connection may be closed below. A jump to the exit label
        ' from the checks above skips this, since no reader exists at that point.
        dr.Close()
        cn.Dispose()

        ' Closes only when this call opened the database, so a caller that opened it first keeps
        ' its connection.
        If blnOpenMode = True Then
            S_JetMdbCloseDataMdbRO()
        End If

P_GetTransTblMfCarEtc_Exit:

        P_GetTransTblMfCarEtc = strRet
    End Function

    '********************************************************************************
    '*　関数名　：　Public Function P_GetTransBillKubun() As String                 *
    '*　引数　　：　InStrIndex As String - 区分コード                              *
    '* 　戻り値　：　String                                                         *
    '* 　機能　　：　請求区分の名称変換                                             *
    '******************************************************************************
    Function P_GetTransBillKubun(ByVal InStrIndex As String) As String

        ' Delegates to P_GetTransCommon with 12 and output field 0, passing the code string
        ' through unchanged.
        P_GetTransBillKubun = P_GetTransCommon(12, InStrIndex, 0)

    End Function

    '********************************************************************************
    '*　関数名　：　Public Function P_GetTransCity() As String                      *
    '*　引数　　：　InStrCityCd：市町ＣＤ                                           *
    '*　　　　　：　InIntGetDataType：出力区分                                      *
    '* 　戻り値　：　String 出力文字列                                              *
    '* 　機能　　：　市町ＣＤに対する都道府県名、市町名変換                          *
    '******************************************************************************
    Function P_GetTransCity(ByVal InStrCityCd As String, ByVal InIntGetDataType As Integer) As String
        ' Uses the same open-and-close ownership pattern as P_GetTransTblMfCarEtc, but on the
        ' postal database through PubBlnOpenModePostNo and PubCnectPostNo.
        Dim blnOpenMode As Boolean

        Dim cn As Data.OleDb.OleDbCommand

        Dim dr As Data.OleDb.OleDbDataReader

        Dim strSqlMainTRORData, strSqlTRORData, strSqlWhere, strSqlSortTRORData As String

        Dim strRet As String

        strRet = ""

        ' A non-numeric city code ends with an empty string before any database work, which also
        ' keeps CDbl below from failing.
        If Not IsNumeric(Trim(InStrCityCd & Space(1))) Then
            GoTo P_GetTransCity_Exit
        End If

        blnOpenMode = False

        If Not PubBlnOpenModePostNo = True Then

            If Not P_JetMdbOpenPostNoMDB() Then

                Call S_MsgBox("データベースOPENエラー" & vbCrLf & _
                               "処理を中止します。", "S", 1)

                GoTo P_GetTransCity_Exit
            End If

            blnOpenMode = True
        End If


        strSqlMainTRORData = "SELECT CITY.* "

        strSqlTRORData = "FROM " & "CITY "

        ' The city code is bound as a positional OLE DB parameter; the name given to AddWithValue
        ' plays no part in matching, only the order of the parameters does.
        strSqlWhere = "WHERE CITY_CD = ? "

        strSqlTRORData = strSqlMainTRORData & strSqlTRORData & strSqlWhere
        cn = New Data.OleDb.OleDbCommand(strSqlTRORData, PubCnectPostNo)
        ' CDbl makes the parameter numeric, so "01101" and "1101" match the same CITY_CD value.
        cn.Parameters.AddWithValue("@CITY_CD", CDbl(InStrCityCd))

        dr = cn.ExecuteReader()

        Try

            dr.Read()

            If dr.HasRows Then

                ' Mode 0 joins the prefecture and city names directly and mode 1 puts a TAB
                ' between them. Mode 2 gives the prefecture only and mode 3 the city only. Any
                ' other mode, or no matching row, returns an empty string.
                Select Case InIntGetDataType

                    Case 0
                        strRet = dr.Item("PREF_NM").ToString & dr.Item("CITY_NM").ToString

                    Case 1
                        strRet = dr.Item("PREF_NM").ToString & Chr(9) & dr.Item("CITY_NM").ToString

                    Case 2
                        strRet = dr.Item("PREF_NM").ToString

                    Case 3
                        strRet = dr.Item("CITY_NM").ToString

                End Select
            Else
            End If

        Catch ex As Exception
            Call S_MsgBox(ex.Message.ToString & vbCrLf & _
                          "P_GetTransCity", "S", 1)

        End Try

        dr.Close()
        cn.Dispose()

        If blnOpenMode = True Then
            S_JetMdbClosePostNoMdb()
        End If


P_GetTransCity_Exit:

        P_GetTransCity = strRet
    End Function

    '********************************************************************************
    '*　関数名　：　Public Function P_GetTransPostNoPrefCity() As Integer           *
    '*　引数　　：　InStrPostNo 郵便番号                                           *
    '*　　　　　：（ＯＵＴ)OutPrefCD 都道府県ＣＤ                                  *
    '* 　戻り値　：　Integer  市町村名ＣＤ　　　　　　　　　　　　                  *
    '* 　機能　　：  郵便番号から県、市町村ＣＤの取得処理　                         *
    '******************************************************************************    '
    Function P_GetTransPostNoPrefCity(ByVal InStrPostNo As String, ByRef OutPrefCD As Integer) As Integer

        ' Returns the city code for a postal code and sets OutPrefCD to that code minus its last
        ' three digits. Both stay 0 on any failure, including a failed database open.
        Dim blnOpenMode As Boolean

        Dim cn As Data.OleDb.OleDbCommand

        Dim dr As Data.OleDb.OleDbDataReader

        Dim strSqlMainTRORData, strSqlTRORData, strSqlWhere, strSqlSortTRORData As String

        Dim intRet As Integer

        intRet = 0

        OutPrefCD = 0   '都道府県ＣＤ初期化

        '日興郵便番号の先頭５桁に統一（ただし下２桁は００）
        InStrPostNo = P_GetPostNoString(InStrPostNo & "")

        ' A blank normalized postal code ends the lookup at once, with 0 returned and OutPrefCD 0.
        If Trim(InStrPostNo & Space(1)) = "" Then
            GoTo P_GetTransPostNoPrefCity_Exit
        End If

        blnOpenMode = False

        If Not PubBlnOpenModePostNo = True Then

            If Not P_JetMdbOpenPostNoMDB() Then

                Call S_MsgBox("データベースOPENエラー" & vbCrLf & _
                               "処理を中止します。", "S", 1)

                GoTo P_GetTransPostNoPrefCity_Exit
            End If

            blnOpenMode = True
        End If


        'MODIFY 2007/06/05 START  郵便番号マスタの検索条件の不具合修正
        'SQL決定
        strSqlMainTRORData = "SELECT POST_NO.* "
        strSqlTRORData = "FROM " & "POST_NO "

        ' LIKE with the trailing % added below matches every postal code that starts with the
        ' normalized value. The query has no ORDER BY, and the first row the reader returns is
        ' used.
        strSqlWhere = "WHERE " & "POST_NO LIKE ? "
        'MODIFY 2007/06/05 END  郵便番号マスタの検索条件の不具合修正

        strSqlTRORData = strSqlMainTRORData & strSqlTRORData & strSqlWhere
        cn = New Data.OleDb.OleDbCommand(strSqlTRORData, PubCnectPostNo)
        cn.Parameters.AddWithValue("@POST_NO", InStrPostNo & "%")
        dr = cn.ExecuteReader()

        Try
            ' With no matching row, reading CITY_CD throws. The empty Catch absorbs that and any
            ' conversion error without a message, leaving both outputs at 0.
            dr.Read()

            '郵便番号マスタから都道府県ＣＤ、市町ＣＤを取得
            If Trim(dr.Item("CITY_CD").ToString & Space(1)) <> "" Then
                ' The prefecture code is the city code text with its last three characters
                ' dropped, converted to Integer by Option Strict Off. For example, CITY_CD 13101
                ' gives "13", so OutPrefCD is 13 and the return is 13101. A code shorter than
                ' three characters makes Substring throw into the empty Catch.
                OutPrefCD = dr.Item("CITY_CD").ToString.Substring(0, dr.Item("CITY_CD").ToString.Length - 3)
                intRet = CInt(dr.Item("CITY_CD").ToString)
            End If

        Catch ex As Exception

        End Try

        dr.Close()
        cn.Dispose()

        If blnOpenMode = True Then
            S_JetMdbClosePostNoMdb()
        End If

P_GetTransPostNoPrefCity_Exit:

        P_GetTransPostNoPrefCity = intRet

    End Function

    '********************************************************************************
    '*　関数名　：　Public Function P_GetTransPostNoPrefCityNm() As String          *
    '*　引数　　：　InStrPostNo 郵便番号                                           *
    '*　　　　　：　InStrCityCd 市町ＣＤ                                           *
    '*　　　　　：　InOutMode 市町区情報区分                                       *
    '* 　戻り値　：　String  県/市町区/町域+"TAB"+　　　　　　　　　　　　    *
    '*　　　　　：　県/市町区+"TAB"+　                                         *
    '*　　　　　：　県+"TAB"+　                                                             *
    '*　　　　　：　市町区+"TAB"+　                                                         *
    '*　　　　　：　町域                                                           *
    '* 　機能　　：  郵便番号、市町ＣＤから県、市町村、市町区、町域の抽出処理　    *
    '******************************************************************************    '
    Function P_GetTransPostNoPrefCityNm(ByVal InStrPostNo As String, ByVal InStrCityCd As String, ByVal InOutMode As Integer) As String

        ' Finds the POST_NO row that matches both the normalized postal code and the numeric city
        ' code, and returns the names selected by InOutMode, or an empty string.
        Dim blnOpenMode As Boolean

        Dim cn As Data.OleDb.OleDbCommand

        Dim dr As Data.OleDb.OleDbDataReader

        Dim strSqlMainTRORData, strSqlTRORData, strSqlWhere, strSqlSortTRORData As String

        Dim strRet As String

        strRet = ""


        If Trim(InStrPostNo & Space(1)) = "" Then
            GoTo P_GetTransPostNoPrefCityNm_Exit
        End If

        blnOpenMode = False

        If Not PubBlnOpenModePostNo = True Then

            If Not P_JetMdbOpenPostNoMDB() Then

                Call S_MsgBox("データベースOPENエラー" & vbCrLf & _
                               "処理を中止します。", "S", 1)

                GoTo P_GetTransPostNoPrefCityNm_Exit
            End If

            blnOpenMode = True
        End If

        '日興郵便番号の先頭５桁に統一（ただし下２桁は００）
        Dim strPostNo = P_GetPostNoString(InStrPostNo)

        ' The normalized postal code must be exactly 7 characters, and the city code numeric and
        ' at least 4 long, or "" is returned.
        If Len(strPostNo) <> 7 OrElse Len(InStrCityCd) < 4 OrElse Not IsNumeric(InStrCityCd) Then
            ' Closes the database here because the goto jumps past the closing code at the end of
            ' the function. Without this, a database opened by this call would stay open.
            If blnOpenMode = True Then
                S_JetMdbClosePostNoMdb()
            End If
            GoTo P_GetTransPostNoPrefCityNm_Exit
        End If

        strSqlMainTRORData = "SELECT POST_NO.* "
        strSqlTRORData = "FROM " & "POST_NO "

        strSqlWhere = "WHERE "
        ' The two ? placeholders bind in the order the parameters are added: the postal code
        ' first, then the city code as a number.
        strSqlWhere &= "(POST_NO = ?) AND "
        strSqlWhere &= "(CITY_CD = ?) "

        strSqlTRORData = strSqlMainTRORData & strSqlTRORData & strSqlWhere
        cn = New Data.OleDb.OleDbCommand(strSqlTRORData, PubCnectPostNo)
        cn.Parameters.AddWithValue("@POST_NO", strPostNo)
        cn.Parameters.AddWithValue("@CITY_CD", CDbl(InStrCityCd))
        dr = cn.ExecuteReader()

        Try

            dr.Read()

            If dr.HasRows Then

                ' A row whose PREF_NM is blank is treated as not found and returns an empty
                ' string.
                If Trim(dr.Item("PREF_NM") & Space(1)) = "" Then
                    GoTo P_GetTransPostNoPrefCityNm_Read_End
                End If

                ' Modes 0 to 5 join the names with no separator. Mode 6 jumps to P_Case6 for a
                ' TAB-separated result. Any other value returns an empty string.
                Select Case InOutMode

                    Case 0
                        strRet = dr.Item("PREF_NM") & dr.Item("CITY_NM") & dr.Item("CHOIKI_NM") & ""

                    Case 1
                        strRet = dr.Item("PREF_NM") & dr.Item("CITY_NM") & ""

                    Case 2
                        strRet = dr.Item("PREF_NM") & ""

                    Case 3
                        strRet = dr.Item("CITY_NM") & ""

                    Case 4
                        strRet = dr.Item("CHOIKI_NM") & ""

                    Case 5
                        strRet = dr.Item("CITY_NM") & dr.Item("CHOIKI_NM") & ""

                    Case 6
                        GoTo P_Case6
                    Case Else
                        GoTo P_GetTransPostNoPrefCityNm_Read_End
                End Select

                ' Modes 0 to 5 jump past P_Case6 here so that their result is not overwritten by
                ' the TAB-separated form.
                GoTo P_GetTransPostNoPrefCityNm_Read_End
P_Case6:

                ' Prefecture, city and town-area names come back as three TAB-separated fields
                ' that a caller can Split on Chr(9).
                strRet = dr.Item("PREF_NM") & Chr(9) & dr.Item("CITY_NM") & Chr(9) & dr.Item("CHOIKI_NM") & ""

            Else

            End If

P_GetTransPostNoPrefCityNm_Read_End:

        Catch ex As Exception
            Call S_MsgBox(ex.Message.ToString & vbCrLf & _
                          "P_GetTransPostNoPrefCityNm", "S", 1)

        End Try

        dr.Close()
        cn.Dispose()

        If blnOpenMode = True Then
            S_JetMdbClosePostNoMdb()
        End If


P_GetTransPostNoPrefCityNm_Exit:

        P_GetTransPostNoPrefCityNm = strRet

    End Function

    '********************************************************************************
    '*　関数名　：　Public Function P_GetTransPostNoPrefCityCd() As String          *
    '*　引数　　：　InStrPostNo 郵便番号                                           *
    '*                                                                              *
    '* 　戻り値　：　Integer  \     市町区ＣＤ　　　　　　　　　　　　　            *
    '* 　機能　　：  郵便番号から市町区ＣＤの取得処理　                             *
    '******************************************************************************    '
    Function P_GetTransPostNoPrefCityCd(ByVal InStrPostNo As String) As Integer

        ' Exact-match counterpart of P_GetTransPostNoPrefCity: returns the CITY_CD of the row
        ' whose POST_NO equals the normalized code, or 0, and gives no prefecture code.
        Dim blnOpenMode As Boolean

        Dim cn As Data.OleDb.OleDbCommand

        Dim dr As Data.OleDb.OleDbDataReader

        Dim strSqlMainTRORData, strSqlTRORData, strSqlWhere, strSqlSortTRORData As String

        Dim intRet As Integer

        intRet = 0

        If Trim(InStrPostNo & Space(1)) = "" Then
            GoTo P_GetTransPostNoPrefCityCd_Exit
        End If

        blnOpenMode = False

        If Not PubBlnOpenModePostNo = True Then

            If Not P_JetMdbOpenPostNoMDB() Then

                Call S_MsgBox("データベースOPENエラー" & vbCrLf & _
                               "処理を中止します。", "S", 1)

                GoTo P_GetTransPostNoPrefCityCd_Exit
            End If

            blnOpenMode = True
        End If

        '日興郵便番号の先頭５桁に統一（ただし下２桁は００）
        Dim strPostNo = P_GetPostNoString(InStrPostNo)

        ' A normalized code of any length other than 7 ends with 0. The database is closed first
        ' because the goto skips the close at the end.
        If Len(strPostNo) <> 7 Then
            If blnOpenMode = True Then
                S_JetMdbClosePostNoMdb()
            End If
            GoTo P_GetTransPostNoPrefCityCd_Exit
        End If

        strSqlMainTRORData = "SELECT POST_NO.* "
        strSqlTRORData = "FROM " & "POST_NO "

        strSqlWhere = "WHERE "
        strSqlWhere &= "(POST_NO = ?) "

        strSqlTRORData = strSqlMainTRORData & strSqlTRORData & strSqlWhere
        cn = New Data.OleDb.OleDbCommand(strSqlTRORData, PubCnectPostNo)
        cn.Parameters.AddWithValue("@POST_NO", strPostNo)
        dr = cn.ExecuteReader()

        Try
            dr.Read()

            '市町区ＣＤ取得
            If dr.HasRows Then
                ' CType converts the stored value to Integer. A null or out-of-range CITY_CD
                ' throws and is reported, leaving 0.
                intRet = CType(dr.Item("CITY_CD"), Integer)
            End If

        Catch ex As Exception
            Call S_MsgBox(ex.Message.ToString & vbCrLf & _
                          "P_GetTransPostNoPrefCityCd", "S", 1)
        End Try

        dr.Close()
        cn.Dispose()

        If blnOpenMode = True Then
            S_JetMdbClosePostNoMdb()
        End If

P_GetTransPostNoPrefCityCd_Exit:

        P_GetTransPostNoPrefCityCd = intRet

    End Function

    '********************************************************************************
    '*　関数名　：　Public Function P_GetTransPostNoVersion() As String             *
    '*　引数　　：　 DB種別　(0:郵便番号マスタ それ以外:指定ファイル)               *
    '*　　　　　：　 ファイル名　テーブル抽出パス                                  *
    '*                                                                              *
    '* 　戻り値　：　String  バージョン                                            *
    '* 　機能　　：  郵便番号データのバージョン情報の取得                           *
    '******************************************************************************
    Function P_GetTransPostNoVersion(ByVal InIntDataBaseType As Integer, ByVal InStrFileName As String) As String
        ' Reads the Version column of the POST_PARA row with IdKey '1'. Type 0 reads it from the
        ' shared postal database; any other type reads it from the database file at InStrFileName,
        ' opened on its own connection cn2.
        Dim blnOpenMode As Boolean

        Dim cn As Data.OleDb.OleDbCommand

        Dim cn2 As New Data.OleDb.OleDbConnection

        Dim dr As Data.OleDb.OleDbDataReader

        Dim strSqlMainTRORData, strSqlTRORData, strSqlWhere, strSqlSortTRORData As String

        Dim strRet As String

        strRet = ""

        ' Type 0 follows the shared open-flag pattern. Any other type opens cn2 instead and never
        ' touches the shared flag or the shared connection.
        If InIntDataBaseType = 0 Then

            blnOpenMode = False

            If Not PubBlnOpenModePostNo = True Then

                If Not P_JetMdbOpenPostNoMDB() Then

                    Call S_MsgBox("データベースOPENエラー" & vbCrLf & _
                                   "処理を中止します。", "S", 1)

                    GoTo P_GetTransPostNoVersion_Exit
                End If

                blnOpenMode = True
            End If

        Else
            '-------------------------------------------------------------------------
            '   関数名  ；接続文字 (PSWD-IN)
            '   機能    ：
            '   備考    ：
            '-------------------------------------------------------------------------
            cn2.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
            "Data Source=" & InStrFileName & ";Jet OLEDB:Database Password=" & P_StringDecode("<DATABASE_PASSWORD_CODES>") & ";"
            '-------------------------------------------------------------------------
            Try
                ' An open failure only shows a message. The query below then fails on the closed
                ' connection, is reported by its catch, and the result stays an empty string.
                cn2.Open()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "エラー")
            End Try
        End If

        strSqlMainTRORData = "SELECT POST_PARA.* "
        strSqlTRORData = "FROM " & "POST_PARA "

        ' A single parameter row keyed '1' holds the version; when that row is missing, the result
        ' stays an empty string.
        strSqlWhere = "WHERE " & "(IdKey='1') "

        strSqlTRORData = strSqlMainTRORData & strSqlTRORData & strSqlWhere

        If InIntDataBaseType = 0 Then

            ' The outer Try catches failures in creating or executing the command, and the inner
            ' one catches read failures. The numeric suffix in each message tells the four catch
            ' sites apart.
            Try
                cn = New Data.OleDb.OleDbCommand(strSqlTRORData, PubCnectPostNo)
                dr = cn.ExecuteReader()

                Try
                    dr.Read()

                    If dr.HasRows Then

                        strRet = dr.Item("Version") & ""

                    End If
                Catch ex As Exception
                    Call S_MsgBox(ex.Message.ToString & vbCrLf & _
                    "P_GetTransPostNoPrefCityNm 1", "S", 1)
                End Try
                ' These close calls sit inside the outer Try, so they are skipped when
                ' ExecuteReader throws.
                dr.Close()
                cn.Dispose()
            Catch ex As Exception
                Call S_MsgBox(ex.Message.ToString & vbCrLf & _
                "P_GetTransPostNoPrefCityNm 2", "S", 1)
            End Try

        Else
            Try
                cn = New Data.OleDb.OleDbCommand(strSqlTRORData, cn2)
                dr = cn.ExecuteReader()

                Try
                    dr.Read()

                    If dr.HasRows Then

                        strRet = dr.Item("Version") & ""

                    End If
                Catch ex As Exception
                    Call S_MsgBox(ex.Message.ToString & vbCrLf & _
                    "P_GetTransPostNoPrefCityNm 3", "S", 1)
                End Try

                dr.Close()
                cn.Dispose()
            Catch ex As Exception
                Call S_MsgBox(ex.Message.ToString & vbCrLf & _
                "P_GetTransPostNoPrefCityNm 4", "S", 1)
            End Try
        End If

        ' Cleanup mirrors the open step. The shared database is closed only if this call opened
        ' it, while cn2 is always closed and disposed, even when it never opened.
        If InIntDataBaseType = 0 Then
            If blnOpenMode = True Then
                S_JetMdbClosePostNoMdb()
            End If
        Else
            Try
                cn2.Close()
                cn2.Dispose()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "エラー")
            End Try
        End If

P_GetTransPostNoVersion_Exit:

        P_GetTransPostNoVersion = strRet
    End Function

    '********************************************************************************
    '*　関数名　：　Public Function P_TransPostNoGetCanNotGetCityCdPostNo() As Integer        *
    '*　引数　　：　ＯUT 取得できなかった郵便番号                                  *
    '* 　戻り値　：　Integer 取得した郵便番号の件数                                 *
    '* 　機能　　：  日興の郵便番号マスタから都道府県コード、市町村コード、市       *
    '*              町区、町域が取得できなかった郵便番号を出力する。               *
    '******************************************************************************
    Function P_TransPostNoGetCanNotGetCityCdPostNo(ByRef OutStrPostNo() As String) As Integer

        ' Collects the postal codes that appear with more than one city code into OutStrPostNo and
        ' returns how many there are.
        Dim blnOpenMode As Boolean
        '検索用変数
        Dim cn As Data.OleDb.OleDbCommand
        'データ抽出用データリーダー変数
        Dim dr As Data.OleDb.OleDbDataReader
        'SQL作成用変数
        Dim strSqlMainTRORData, strSqlTRORData, strSqlWhere, strSqlSortTRORData, strSqlOrderTRORData As String
        'MODIFY 2006/07/26 START  カウント増減の不具合修正
        Dim intCount As Integer = 0, intMaxCount As Integer = 0
        '配列数の初期化
        ReDim OutStrPostNo(intMaxCount)
        ' OutStrPostNo starts as a one-element array whose index 0 stays empty. Results fill
        ' indexes 1 upward, so the returned count equals the upper bound.
        blnOpenMode = False

        If Not PubBlnOpenModePostNo = True Then
            If Not P_JetMdbOpenPostNoMDB() Then
                Call S_MsgBox("データベースOPENエラー" & vbCrLf & _
                               "処理を中止します。", "S", 1)
                ' When the database cannot be opened, the array stays one empty element and 0 is
                ' returned.
                GoTo P_TransPostNoGetCanNotGetCityCdPostNo_Exit
            End If

            blnOpenMode = True
        End If

        'SQL決定
        strSqlMainTRORData = "SELECT POST_NO.POST_NO "
        ' The self-join pairs each row with every row that has the same postal code, and the WHERE
        ' clause keeps pairs whose city codes differ. GROUP BY then lists each such postal code
        ' once, sorted. For example, a postal code stored with city codes 13101 and 13102 is
        ' listed once, while a postal code with a single row never appears.
        strSqlTRORData = "FROM POST_NO LEFT JOIN POST_NO AS POST_NO_1 ON POST_NO.POST_NO = POST_NO_1.POST_NO "
        strSqlWhere = "WHERE(((POST_NO.CITY_CD) <> POST_NO_1.CITY_CD))"
        strSqlSortTRORData = "GROUP BY POST_NO.POST_NO "
        strSqlOrderTRORData = "ORDER BY POST_NO.POST_NO;"
        strSqlTRORData = strSqlMainTRORData & strSqlTRORData & strSqlWhere & strSqlSortTRORData & strSqlOrderTRORData
        'MODIFY 2006/07/26 END  カウント増減の不具合修正

        cn = New Data.OleDb.OleDbCommand(strSqlTRORData, PubCnectPostNo)
        dr = cn.ExecuteReader()

        Try
            'レコードが取得できた場合、該当郵便番号を配列に格納
            While dr.Read
                If dr.HasRows Then
                    'MODIFY 2006/07/27 START  カウント増減の不具合修正
                    '配列数を増やし前回保持されていた値を新規領域へコピー
                    intMaxCount += 1
                    ' ReDim Preserve grows the array by one slot per row and keeps earlier
                    ' entries; after three rows the upper bound is 3.
                    ReDim Preserve OutStrPostNo(intMaxCount)
                    OutStrPostNo(intMaxCount) = dr.Item("POST_NO").ToString
                    'MODIFY 2006/07/27 END  カウント増減の不具合修正
                End If
            End While

            dr.Read()

        Catch ex As Exception
            Call S_MsgBox(ex.Message.ToString & vbCrLf & _
                          "P_TransPostNoGetCanNotGetCityCdPostNo", "S", 1)
        End Try

        '後処理
        dr.Close()
        cn.Dispose()

        ' After a query error, the count is the number of codes stored before the failure.
        intCount = intMaxCount

        If blnOpenMode = True Then
            S_JetMdbClosePostNoMdb()
        End If

P_TransPostNoGetCanNotGetCityCdPostNo_Exit:

        P_TransPostNoGetCanNotGetCityCdPostNo = intCount

    End Function

    '********************************************************************************
    '*　関数名　：　Public Function P_TransGetInitTblMfCarEtc() As String           *
    '*　引数　　：　InIntGrpCd As Integer  ：　汎用コード							*
    '* 　戻り値　：　String \　Mf汎用先頭値　　										*
    '* 　機能　　：　汎用テーブルから汎用コードに合うデータの一行目の名称を		*
    '*　　　　　　　取得														*
    '******************************************************************************
    Function P_TransGetInitTblMfCarEtc(ByVal InIntGrpCd As Integer) As String

        ' Returns Name1 of the first row of a group in SORT_ID, Name1, Name2 order; a group with
        ' no rows gives an empty string.
        Dim cn As Data.OleDb.OleDbCommand

        Dim dr As Data.OleDb.OleDbDataReader

        Dim strSqlMainTRORData, strSqlTRORData, strSqlWhere, strSqlSortTRORData As String

        Dim strRet As String

        strRet = ""
        ' Despite its name, this is a local flag. It records whether this call opened the
        ' read-only database so that only such a call closes it.
        Dim PubBlnOpenMode As Boolean

        PubBlnOpenMode = False
        If Not PubBlnOpenModeDataRo = True Then

            If Not P_JetMdbOpenDataMDBRO() Then

                Call S_MsgBox("データベースOPENエラー" & vbCrLf & _
                               "処理を中止します。", "S", 1)

                GoTo P_TransGetInitTblMfCarEtc_Exit
            End If

            PubBlnOpenMode = True
        End If

        strSqlMainTRORData = "SELECT * "
        strSqlTRORData = "FROM " & "TblMfCarEtc "

        strSqlWhere = "WHERE " & _
                        "(GrpCd = " & CStr(InIntGrpCd) & ") "

        ' Name1 and Name2 break ties between equal SORT_ID values, so the first row is fixed
        ' unless two rows match on all three columns.
        strSqlSortTRORData = "ORDER BY "
        strSqlSortTRORData = strSqlSortTRORData & _
                             "TblMfCarEtc.SORT_ID, " & _
                             "TblMfCarEtc.Name1, " & _
                             "TblMfCarEtc.Name2 "

        strSqlTRORData = strSqlMainTRORData & strSqlTRORData & strSqlWhere & strSqlSortTRORData
        cn = New Data.OleDb.OleDbCommand(strSqlTRORData, PubCnDatRo)
        dr = cn.ExecuteReader()

        Try
            dr.Read()

            If dr.HasRows Then

                strRet = dr.Item("Name1").ToString

            End If
        Catch ex As Exception

            Call S_MsgBox(ex.Message.ToString & vbCrLf & _
                          "P_TransGetInitTblMfCarEtc", "S", 1)

        End Try

        dr.Close()
        cn.Dispose()

        If PubBlnOpenMode = True Then
            S_JetMdbCloseDataMdbRO()
        End If

P_TransGetInitTblMfCarEtc_Exit:

        P_TransGetInitTblMfCarEtc = strRet
    End Function

    '********************************************************************************
    '*　関数名　：　P_GetTransAccessries() As Boolean                               *
    '*　引数　　：　 InCode As Integer   '汎用明細キー								*
    '*  　　　　  ：　 OutStrName As String '名称										*
    '*  　　　　  ：　 OutDblUnit As Double   '数量									*
    '*  　　　　  ：　 OutDblUnitPrice As Double    '１個あたりの単価					*
    ' * 　戻り値　：　Boolean 												*
    '* 　機能　　：　付属品の備考１から名称、数量、単価を分割                       *
    '******************************************************************************
    Function P_GetTransAccessries(ByVal InCode As Integer, _
                                  ByRef OutStrName As String, _
                                  ByRef OutDblUnit As Double, _
                                  ByRef OutDblUnitPrice As Double) As Boolean

        ' Reads row InCode of group 6 in mode 7 (Name1, Kingaku and Suryo joined by TAB) and
        ' splits it into name, unit price and quantity. Returns True only when a row with a
        ' non-blank name was split.
        Dim strGetTranCode As String
        Dim strGetTranName As String
        Dim strGetTranNameComp() As String
        Dim bolRet As Boolean
        Dim strSaveString As String

        bolRet = False

        strGetTranCode = ""

        OutStrName = ""

        OutDblUnit = 0

        OutDblUnitPrice = 0

        ' A missing row comes back as TAB "0" TAB "0". That splits into three parts with an empty
        ' name, so the function returns False with all outputs at their reset values.
        strGetTranCode = P_GetTransTblMfCarEtc(6, InCode, 7)

        strGetTranNameComp = strGetTranCode.Split(Chr(9))

        ' Fewer than three parts, such as an empty string after a read error, returns False.
        If UBound(strGetTranNameComp) >= 2 Then
            If Trim(strGetTranNameComp(0) & Space(1)) = "" Then
                GoTo P_GetTransAccessries_Exit
            End If
            OutStrName = strGetTranNameComp(0)
            ' Kingaku, the second field, becomes the unit price and Suryo, the third, the
            ' quantity. Non-numeric text leaves that value at 0 but still returns True. For
            ' example, "Pillow" TAB "300" TAB "2" gives name Pillow, price 300 and quantity 2.
            strGetTranName = strGetTranNameComp(1)
            If IsNumeric(Trim(strGetTranName & Space(1))) = True Then
                OutDblUnitPrice = CDbl(strGetTranName)
            End If

            strGetTranName = strGetTranNameComp(2)
            If IsNumeric(Trim(strGetTranName & Space(1))) = True Then
                OutDblUnit = CDbl(strGetTranName)
            End If
            bolRet = True
        Else

        End If

P_GetTransAccessries_Exit:

        P_GetTransAccessries = bolRet

    End Function

    '********************************************************************************
    '*　関数名　：　Public Function P_GetZeiritu() As Double                          *
    '*　引数　　：　OutIntZeiShori 消費税処理(0-明細別で外税 2-明細別で内税)        *
    '*　　　　　：　OutIntHasuuShori 端数処理(0-切捨て１-四捨五入 2-切り上げ)       *
    '*                                                                              *
    '* 　戻り値　：　Double  消費税                                                  *
    '* 　機能　　：  汎用テーブルから会社別消費税を出力する。　　　　　             *
    '******************************************************************************
    Function P_GetZeiritu(ByVal InGetType As Integer, ByRef OutIntZeiShori As Integer, ByRef OutIntHasuuShori As Integer) As Double
        ' Reads row InGetType of group 2000 in mode 8 (Suryo, Kingaku and YobiDbl joined by TAB)
        ' as tax rate, tax handling code and rounding code, with defaults of 5, 0 and 0.
        Dim strGetTranCode As String
        Dim strGetTranName As String
        Dim dblRet As Double  'MODIFY 2006/02/01 Integer -> Double
        Dim strGetTranNameComp() As String
        Dim strSaveString As String

        dblRet = 5    'MODIFY 2006/02/01
        OutIntZeiShori = 0
        OutIntHasuuShori = 0

        ' Mode 8 has no not-found default in P_GetTransTblMfCarEtc, so a missing row gives an
        ' empty string and all three defaults stand.
        strGetTranCode = P_GetTransTblMfCarEtc(2000, InGetType, 8)
        '   消費税率取得
        dblRet = dblRet
        If Trim(strGetTranCode & Space(1)) <> "" Then

            strGetTranNameComp = strGetTranCode.Split(Chr(9))
            '消費税取得処理
            If UBound(strGetTranNameComp) >= 0 Then
                strGetTranName = strGetTranNameComp(0)
                If Not IsNumeric(strGetTranName) Then
                    dblRet = 5    'MODIFY 2006/02/01 5
                Else
                    dblRet = CDbl(strGetTranName)
                End If
            End If
            '消費税処理取得
            If UBound(strGetTranNameComp) >= 1 Then
                strGetTranName = strGetTranNameComp(1)
                If IsNumeric(strGetTranName) Then
                    OutIntZeiShori = CInt(strGetTranName)
                End If
            End If
            '消費税端数処理取得
            If UBound(strGetTranNameComp) >= 2 Then
                strGetTranName = strGetTranNameComp(2)
                If IsNumeric(strGetTranName) Then
                    OutIntHasuuShori = CInt(strGetTranName)
                End If
            End If
        End If

        P_GetZeiritu = dblRet


    End Function

End Module
