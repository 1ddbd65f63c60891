' Looks up two kinds of figures in the read-only data database: the largest BlcNo in
' TblDtZaikoIdou that matches optional filters, and a tab-separated receivable summary for one
' customer and one target year and month. Each public function opens the read-only connection
' through P_JetMdbOpenDataMDBRO only when PubBlnOpenModeDataRo is False, and closes it through
' S_JetMdbCloseDataMdbRO only if it opened it itself. A caller that already holds the connection
' therefore keeps it open. SQL text is built by concatenation: filter values pass through
' P_ZaikoIdouNumLiteral or have their single quotes doubled. When the open fails, S_MsgBox reports
' it and the default result is returned, either 0 or a string of zero fields.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Partial Module MjComTranslator
    '機能      :在庫移動ブランチ№の最大値を取得する関数
    '返り値    :ブランチ№の最大値
    Public Function P_GetTransDtZaikoIdouBlcNoMax(ByVal InStrBlanchNo As String, _
                                                  ByVal InStrSokoNo As String, _
                                                  ByVal InStrNyuShukoDay As String, _
                                                  ByVal InStrCategoryId As String, _
                                                  ByVal InStrIdkey As String, _
                                                  ByVal InStrKubun As String) As Integer
        ' intMax is the result. It stays 0 if the database cannot be opened, so a caller cannot
        ' tell an open failure from an empty match.
        Dim intMax As Integer = 0
        Dim BlnOpen As Boolean    'OPENならTrue
        Dim StrWhere As String
        ' BlnOpen is True only when this call did the open, so the close at the end undoes only
        ' that open.
        BlnOpen = False
        'テーブルがOPENされていない場合OPENする
        If PubBlnOpenModeDataRo = False Then
            If P_JetMdbOpenDataMDBRO(True) = False Then
                Call S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                ' The jump to EndProc skips the close step, which is correct because nothing was
                ' opened.
                GoTo EndProc
            End If
            BlnOpen = True
        End If

        'VB.NET対応 ------------------ START
        StrWhere = ""
        ' Appending "" turns a Nothing argument into an empty string, so a blank or missing
        ' argument simply drops that condition instead of failing.
        If Trim(InStrBlanchNo & "") <> "" Then
            StrWhere = StrWhere & "(BlanchNo = " & P_ZaikoIdouNumLiteral(InStrBlanchNo) & ") "
        End If

        If Trim(InStrSokoNo & "") <> "" Then
            ' "AND " is added only when an earlier condition exists, so any subset of the six
            ' filters joins correctly, and the first one present carries no prefix.
            If StrWhere <> "" Then StrWhere = StrWhere & "AND "
            StrWhere = StrWhere & "(SokoNo = " & P_ZaikoIdouNumLiteral(InStrSokoNo) & ") "
        End If

        If Trim(InStrNyuShukoDay & "") <> "" Then
            If StrWhere <> "" Then StrWhere = StrWhere & "AND "
            ' Text that P_IsDate accepts is reformatted by P_DateFormat2 with format code 201
            ' before quoting, so it compares in the stored layout. Any other text is compared as
            ' it was given.
            If P_IsDate(InStrNyuShukoDay) = True Then
                StrWhere = StrWhere & "(NyuShukoDay = '" & Replace(CStr(P_DateFormat2(InStrNyuShukoDay, 201)), "'", "''") & "') "
            Else
                ' Doubling single quotes keeps a value such as A'B inside one SQL string literal
                ' ('A''B').
                StrWhere = StrWhere & "(NyuShukoDay = '" & Replace(InStrNyuShukoDay, "'", "''") & "') "
            End If
        End If

        If Trim(InStrCategoryId & "") <> "" Then
            If StrWhere <> "" Then StrWhere = StrWhere & "AND "
            StrWhere = StrWhere & "(CategoryId = " & P_ZaikoIdouNumLiteral(InStrCategoryId) & ") "
        End If

        If Trim(InStrIdkey & "") <> "" Then
            If StrWhere <> "" Then StrWhere = StrWhere & "AND "
            StrWhere = StrWhere & "(IdKey = " & P_ZaikoIdouNumLiteral(InStrIdkey) & ") "
        End If

        If Trim(InStrKubun & "") <> "" Then
            If StrWhere <> "" Then StrWhere = StrWhere & "AND "
            StrWhere = StrWhere & "(Kubun = " & P_ZaikoIdouNumLiteral(InStrKubun) & ") "
        End If

        ' Example: BlanchNo "5" and SokoNo "2" with the other arguments blank give WHERE((BlanchNo
        ' = 5) AND (SokoNo = 2) ). With every argument blank, empty text is passed on and no
        ' filter is applied here.
        If StrWhere <> "" Then
            StrWhere = "WHERE(" & StrWhere & ") "
        End If
        ' P_GetMaxValue receives the table, the column and the finished WHERE text, and its return
        ' value becomes the result unchanged.
        intMax = P_GetMaxValue("TblDtZaikoIdou", "BlcNo", StrWhere)

        If BlnOpen = True Then
            Call S_JetMdbCloseDataMdbRO()
        End If
EndProc:
        ' Both the normal path and the open-failure path reach this assignment.
        P_GetTransDtZaikoIdouBlcNoMax = intMax
        Exit Function
    End Function

    '機能      :条件値をSQLのリテラル表記に変換する関数
    Private Function P_ZaikoIdouNumLiteral(ByVal InStrValue As String) As String
        ' Produces a bare invariant-culture number when the trimmed text parses as a Decimal under
        ' the current culture, and otherwise a quoted string literal. Numeric columns therefore
        ' get numbers and anything else is still well-formed SQL.
        Dim decValue As Decimal
        ' NumberStyles.Float allows a sign, a decimal point, an exponent and surrounding spaces,
        ' but not thousands separators. " 007 " becomes 7 and "1e2" becomes 100. Invariant output
        ' keeps the decimal point as "." whatever the machine culture is.
        If Decimal.TryParse(Trim(InStrValue & ""), Globalization.NumberStyles.Float, Globalization.CultureInfo.CurrentCulture, decValue) Then
            Return decValue.ToString(Globalization.CultureInfo.InvariantCulture)
        End If
        ' Fallback for non-numeric text, such as a code containing letters. Quotes are doubled
        ' exactly as in the date condition.
        Return "'" & Replace(InStrValue & "", "'", "''") & "'"
    End Function

    '機能      :売掛金データからの売掛金情報(当月金額など)を返す関数
    '       　 :売掛金情報はタブでデータを区切り取り出す
    '返り値    :売掛金情報
    '機能説明  :1)売掛金データへのオープン
    '           :2)売掛金情報の有無(0 or 1)
    '           :3)月次売掛金当月金額
    '           :4)月次売掛金入金金額
    '           :5)月次売掛金繰越金額
    '           :6)月次売掛金売上額
    '           :7)月次売掛金請求額（税込・外税）
    '           :8)月次売掛金請求額
    '           :9)月次売掛金消費税率
    '           :10)月次売掛金消費税区分
    '           :11)月次消費税端数処理区分
    '           :12)月次売掛金請求日(1、8、15、22、末日 のいずれか)
    'VB.NET対応 2003/02/27
    Public Function P_GetTransDtUrikakeData(ByVal InStrCustomerCd As String, ByVal InStrTargetYYYY As String, ByVal InStrTargetMM As String) As String
        ' Reads the first row for the customer and picks one column set: Konkai, Zenkai or
        ' Zzenkai. The choice depends on which stored year and month matches the target. The
        ' result is tab-joined: a flag, nine numeric fields and the bill day, with StartZankin
        ' appended in the fallback case. Non-numeric stored values become 0.
        Dim blnOpen As Boolean              'OPENならTrue
        Dim strFrom As String
        Dim strWhere As String
        Dim strOrder As String
        Dim strSQL As String
        Dim cmmMjr As OleDbCommand
        Dim drMjr As OleDbDataReader
        Dim strResult As String             '返り値用変数
        Dim intKonkaiTargetMM As Integer    '今回対象年月(月)
        Dim intKonkaiTargetYYYY As Integer  '今回対象年月(年)
        Dim intZenkaiTargetMM As Integer    '前回対象年月(月)
        Dim intZenkaiTargetYYYY As Integer  '前回対象年月(年)
        Dim intZzenkaiTargetMM As Integer   '前々回対象年月(月)
        Dim intZzenkaiTargetYYYY As Integer '前々回対象年月(年)
        Dim strTableName As String

        '初期値をセット
        strResult = "0" & vbTab & _
                    "0" & vbTab & _
                    "0" & vbTab & _
                    "0" & vbTab & _
                    "0" & vbTab
        strResult = strResult & _
                    "0" & vbTab & _
                    "0" & vbTab & _
                    "0" & vbTab & _
                    "0" & vbTab
        '与えられた得意先コードが数値以外→０を返す
        If IsNumeric(Trim(InStrCustomerCd & Space(1))) = False Then
            GoTo EndProc
        End If

        'ADOでオープン
        blnOpen = False
        If PubBlnOpenModeDataRo = False Then
            If P_JetMdbOpenDataMDBRO(True) = False Then
                Call S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                GoTo EndProc
            End If
            blnOpen = True
        End If
        '売掛金データの読込み
        strFrom = "SELECT * "

        ' PubIntProductOfKind = 2 selects TblDtUrikakeDataHan, and every other value selects
        ' TblDtUrikakeDataCP8. Both are expected to have the same column names.
        If PubIntProductOfKind = 2 Then
            strTableName = "FROM TblDtUrikakeDataHan "
        Else
            strTableName = "FROM TblDtUrikakeDataCP8 "
        End If

        ' CInt rounds a fractional code to the nearest even integer, so "12.5" looks up customer
        ' 12.
        strWhere = "WHERE " & _
                   "(" & _
                   "CustomerCd" & " = " & CInt(InStrCustomerCd) & ") "
        strOrder = ";"
        strSQL = strFrom & _
                 strTableName & _
                 strWhere & _
                 strOrder
        ''レコードセット
        cmmMjr = New OleDbCommand(strSQL, PubCnDatRo)

        ' The reader is created before the Try, so the cleanup step can always close it.
        drMjr = cmmMjr.ExecuteReader
        Try
            '売掛金データを読む
            Call drMjr.Read()
            ' Only the first row returned is used. Any further rows for the same customer are
            ' ignored.
            If drMjr.HasRows() = True Then
                ''今回処理対象のチェック
                If IsNumeric(drMjr("KonkaiTargetYYYY").ToString) = True Then
                    intKonkaiTargetYYYY = CInt(drMjr("KonkaiTargetYYYY").ToString)
                Else
                    intKonkaiTargetYYYY = 0
                End If

                If IsNumeric(drMjr("KonkaiTargetMM").ToString) = True Then
                    intKonkaiTargetMM = CInt(drMjr("KonkaiTargetMM").ToString)  '当月
                Else
                    intKonkaiTargetMM = 0
                End If

                '前回処理対象のチェック
                If IsNumeric(drMjr("ZenkaiTargetYYYY").ToString) = True Then
                    intZenkaiTargetYYYY = CInt(drMjr("ZenkaiTargetYYYY").ToString)  '年
                Else
                    intZenkaiTargetYYYY = 0
                End If

                If IsNumeric(drMjr("ZenkaiTargetMM").ToString) = True Then
                    intZenkaiTargetMM = CInt(drMjr("ZenkaiTargetMM").ToString)      '月
                Else
                    intZenkaiTargetMM = 0
                End If
                '前々回処理対象のチェック
                If IsNumeric(drMjr("ZzenkaiTargetYYYY").ToString) = True Then
                    intZzenkaiTargetYYYY = CInt(drMjr("ZzenkaiTargetYYYY").ToString)
                Else
                    intZzenkaiTargetYYYY = 0
                End If
                If IsNumeric(drMjr("ZzenkaiTargetMM").ToString) = True Then
                    intZzenkaiTargetMM = CInt(drMjr("ZzenkaiTargetMM").ToString)
                Else
                    intZzenkaiTargetMM = 0
                End If

                '対象年月のとき
                If CInt(InStrTargetYYYY) = intKonkaiTargetYYYY And _
                   CInt(InStrTargetMM) = intKonkaiTargetMM Then
                    ' Layout when the flag is 1: the flag, then MaeSeikyuKin, NukinKin,
                    ' KurikoshiKin, OkaiageKin, SeikyuTaxKin, SeikyuKin, TaxRitsu, TaxKbn and
                    ' TaxHasuShori, then BillDay. That is eleven fields.
                    strResult = "1" & vbTab

                    ' A null column reads as "" and yields "0". A numeric text is passed through
                    ' CDbl, so under a comma-grouping culture a value written 1,000 comes out as
                    ' 1000.
                    If IsNumeric(Trim("" & drMjr("KonkaiMaeSeikyuKin").ToString & Space(1))) = True Then
                        strResult = strResult & CDbl(Trim("" & drMjr("KonkaiMaeSeikyuKin").ToString & Space(1))) & vbTab  '今回前回請求額
                    Else
                        strResult = strResult & "0" & vbTab
                    End If

                    If IsNumeric(Trim("" & drMjr("KonkaiNukinKin").ToString & Space(1))) = True Then
                        strResult = strResult & CDbl(Trim("" & drMjr("KonkaiNukinKin").ToString & Space(1))) & vbTab  '今回入金額
                    Else
                        strResult = strResult & "0" & vbTab
                    End If
                    If IsNumeric(Trim("" & drMjr("KonkaiKurikoshiKin").ToString & Space(1))) = True Then
                        strResult = strResult & CDbl(Trim("" & drMjr("KonkaiKurikoshiKin").ToString & Space(1))) & vbTab '今回繰越額
                    Else
                        strResult = strResult & "0" & vbTab
                    End If

                    If IsNumeric(Trim("" & drMjr("KonkaiOkaiageKin").ToString & Space(1))) = True Then
                        strResult = strResult & CDbl(Trim("" & drMjr("KonkaiOkaiageKin").ToString & Space(1))) & vbTab  '今回御買上額
                    Else
                        strResult = strResult & "0" & vbTab
                    End If
                    If IsNumeric(Trim("" & drMjr("KonkaiSeikyuTaxKin").ToString & Space(1))) = True Then
                        strResult = strResult & CDbl(Trim("" & drMjr("KonkaiSeikyuTaxKin").ToString & Space(1))) & vbTab  '今回請求額(税込・外税)
                    Else
                        strResult = strResult & "0" & vbTab
                    End If

                    If IsNumeric(Trim("" & drMjr("KonkaiSeikyuKin").ToString & Space(1))) = True Then
                        strResult = strResult & CDbl(Trim("" & drMjr("KonkaiSeikyuKin").ToString & Space(1))) & vbTab   '今回請求額
                    Else
                        strResult = strResult & "0" & vbTab

                    End If


                    If IsNumeric(Trim("" & drMjr("KonkaiTaxRitsu").ToString & Space(1))) = True Then
                        strResult = strResult & CDbl(Trim("" & drMjr("KonkaiTaxRitsu").ToString & Space(1))) & vbTab  '今回消費税率
                    Else
                        strResult = strResult & "0" & vbTab
                    End If
                    If IsNumeric(Trim("" & drMjr("KonkaiTaxKbn").ToString & Space(1))) = True Then
                        strResult = strResult & CDbl(Trim("" & drMjr("KonkaiTaxKbn").ToString & Space(1))) & vbTab  '今回消費税区分
                    Else
                        strResult = strResult & "0" & vbTab
                    End If
                    If IsNumeric(Trim("" & drMjr("KonkaiTaxHasuShori").ToString & Space(1))) = True Then
                        strResult = strResult & CDbl(Trim("" & drMjr("KonkaiTaxHasuShori").ToString & Space(1))) & vbTab    '今回消費税端数処理
                    Else
                        strResult = strResult & "0" & vbTab
                    End If
                    ' The bill day is copied as trimmed text with no numeric check and no trailing
                    ' tab, which makes it the last field.
                    strResult = strResult & Trim("" & drMjr("KonkaiBillDay").ToString & Space(1))  '今回請求日

                    ' Jumps past the Zenkai and fallback branches straight to cleanup.
                    GoTo V05_Exit
                End If


                ''前回処理対象のチェック
                If CInt(InStrTargetYYYY) = intZenkaiTargetYYYY And _
                   CInt(InStrTargetMM) = intZenkaiTargetMM Then
                    ' A Zenkai match uses flag 2 and the same eleven-field layout built from the
                    ' Zenkai columns. StartZankin is not appended on this path.
                    strResult = "2" & vbTab
                    '繰り越し額計算
                    If IsNumeric(Trim("" & drMjr("ZenkaiMaeSeikyuKin").ToString & Space(1))) = True Then
                        strResult = strResult & CDbl(Trim("" & drMjr("ZenkaiMaeSeikyuKin").ToString & Space(1))) & vbTab  '前回前回請求額
                    Else
                        strResult = strResult & "0" & vbTab
                    End If
                    If IsNumeric(Trim("" & drMjr("ZenkaiNukinKin").ToString & Space(1))) = True Then
                        strResult = strResult & CDbl(Trim("" & drMjr("ZenkaiNukinKin").ToString & Space(1))) & vbTab  '前回入金額
                    Else
                        strResult = strResult & "0" & vbTab
                    End If
                    If IsNumeric(Trim("" & drMjr("ZenkaiKurikoshiKin").ToString & Space(1))) = True Then
                        strResult = strResult & CDbl(Trim("" & drMjr("ZenkaiKurikoshiKin").ToString & Space(1))) & vbTab  '前回繰越額
                    Else
                        strResult = strResult & "0" & vbTab
                    End If
                    If IsNumeric(Trim("" & drMjr("ZenkaiOkaiageKin").ToString & Space(1))) = True Then
                        strResult = strResult & CDbl(Trim("" & drMjr("ZenkaiOkaiageKin").ToString & Space(1))) & vbTab  '前回御買上額
                    Else
                        strResult = strResult & "0" & vbTab
                    End If

                    If IsNumeric(Trim("" & drMjr("ZenkaiSeikyuTaxKin").ToString & Space(1))) = True Then
                        strResult = strResult & CDbl(Trim("" & drMjr("ZenkaiSeikyuTaxKin").ToString & Space(1))) & vbTab  '前回請求額(税込・外税)
                    Else
                        strResult = strResult & "0" & vbTab
                    End If
                    If IsNumeric(Trim("" & drMjr("ZenkaiSeikyuKin").ToString & Space(1))) = True Then
                        strResult = strResult & CDbl(Trim("" & drMjr("ZenkaiSeikyuKin").ToString & Space(1))) & vbTab  '前回請求額
                    Else
                        strResult = strResult & "0" & vbTab

                    End If
                    If IsNumeric(Trim("" & drMjr("ZenkaiTaxRitsu").ToString & Space(1))) = True Then
                        strResult = strResult & CDbl(Trim("" & drMjr("ZenkaiTaxRitsu").ToString & Space(1))) & vbTab '前回消費税率
                    Else
                        strResult = strResult & "0" & vbTab
                    End If
                    If IsNumeric(Trim("" & drMjr("ZenkaiTaxKbn").ToString & Space(1))) = True Then
                        strResult = strResult & CDbl(Trim("" & drMjr("ZenkaiTaxKbn").ToString & Space(1))) & vbTab  '前回消費税区分
                    Else
                        strResult = strResult & "0" & vbTab
                    End If
                    If IsNumeric(Trim("" & drMjr("ZenkaiTaxHasuShori").ToString & Space(1))) = True Then
                        strResult = strResult & CDbl(Trim("" & drMjr("ZenkaiTaxHasuShori").ToString & Space(1))) & vbTab  '前回消費税端数処理
                    Else
                        strResult = strResult & "0" & vbTab
                    End If
                    '前回請求日
                    strResult = strResult & Trim("" & drMjr("ZenkaiBillDay").ToString & Space(1))
                Else

                    '繰越額繰りあげ処理
                    '※前前回データで前回データの「 0.繰越額」を作るので
                    '　前前回データまで読まないと集計できない
                    If CInt(InStrTargetYYYY) * 12 + CInt(InStrTargetMM) >= _
                       intZzenkaiTargetYYYY * 12 + intZzenkaiTargetMM Then

                        ' The fallback reuses flag 2, so callers cannot tell Zenkai data from
                        ' Zzenkai data by the flag alone.
                        strResult = "2" & vbTab
                        '繰り越し額計算
                        If IsNumeric(Trim("" & drMjr("ZzenkaiMaeSeikyuKin").ToString & Space(1))) = True Then
                            strResult = strResult & CDbl(Trim("" & drMjr("ZzenkaiMaeSeikyuKin").ToString & Space(1))) & vbTab  '前前回前回請求額
                        Else
                            strResult = strResult & "0" & vbTab
                        End If
                        If IsNumeric(Trim("" & drMjr("ZzenkaiNukinKin").ToString & Space(1))) = True Then
                            strResult = strResult & CDbl(Trim("" & drMjr("ZzenkaiNukinKin").ToString & Space(1))) & vbTab  '前前回入金額
                        Else
                            strResult = strResult & "0" & vbTab
                        End If
                        If IsNumeric(Trim("" & drMjr("ZzenkaiKurikoshiKin").ToString & Space(1))) = True Then
                            strResult = strResult & CDbl(Trim("" & drMjr("ZzenkaiKurikoshiKin").ToString & Space(1))) & vbTab  '前前回繰越額
                        Else
                            strResult = strResult & "0" & vbTab
                        End If
                        If IsNumeric(Trim("" & drMjr("ZzenkaiOkaiageKin").ToString & Space(1))) = True Then
                            strResult = strResult & CDbl(Trim("" & drMjr("ZzenkaiOkaiageKin").ToString & Space(1))) & vbTab  '前前回御買上額
                        Else
                            strResult = strResult & "0" & vbTab
                        End If

                        If IsNumeric(Trim("" & drMjr("ZzenkaiSeikyuTaxKin").ToString & Space(1))) = True Then
                            strResult = strResult & CDbl(Trim("" & drMjr("ZzenkaiSeikyuTaxKin").ToString & Space(1))) & vbTab  '前前回請求額(税込・外税)
                        Else
                            strResult = strResult & "0" & vbTab
                        End If
                        If IsNumeric(Trim("" & drMjr("ZzenkaiSeikyuKin").ToString & Space(1))) = True Then
                            strResult = strResult & CDbl(Trim("" & drMjr("ZzenkaiSeikyuKin").ToString & Space(1))) & vbTab  '前前回請求額
                        Else
                            strResult = strResult & "0" & vbTab
                        End If
                        If IsNumeric(Trim("" & drMjr("ZzenkaiTaxRitsu").ToString & Space(1))) = True Then
                            strResult = strResult & CDbl(Trim("" & drMjr("ZzenkaiTaxRitsu").ToString & Space(1))) & vbTab  '前前回消費税率
                        Else
                            strResult = strResult & "0" & vbTab
                        End If
                        If IsNumeric(Trim("" & drMjr("ZzenkaiTaxKbn").ToString & Space(1))) = True Then
                            strResult = strResult & CDbl(Trim("" & drMjr("ZzenkaiTaxKbn").ToString & Space(1))) & vbTab  '前前回消費税区分
                        Else
                            strResult = strResult & "0" & vbTab
                        End If
                        If IsNumeric(Trim("" & drMjr("ZzenkaiTaxHasuShori").ToString & Space(1))) = True Then
                            strResult = strResult & CDbl(Trim("" & drMjr("ZzenkaiTaxHasuShori").ToString & Space(1))) & vbTab  '前前回消費税端数処理
                        Else
                            strResult = strResult & "0" & vbTab
                        End If
                        ' This bill day keeps a trailing tab because StartZankin follows it,
                        ' giving twelve fields in total.
                        strResult = strResult & Trim("" & drMjr("ZzenkaiBillDay").ToString & Space(1)) & vbTab  '前前回請求日
                    End If
                    ' StartZankin is appended whether or not the Zzenkai branch ran. For a target
                    ' earlier than the Zzenkai month, the result is the nine default zeros
                    ' followed by StartZankin.
                    If IsNumeric(Trim("" & drMjr("StartZankin").ToString & Space(1))) = True Then
                        strResult = strResult & CDbl(Trim("" & drMjr("StartZankin").ToString & Space(1)))  '期首残金額
                    Else
                        strResult = strResult & "0"
                    End If
                End If
            Else
                ' When no row exists, a tenth "0" is appended to the default, giving ten zero
                ' fields.
                strResult = strResult & "0"
            End If
        Catch ex As Exception
            ' An exception returns whatever strResult held when it was raised. This may be the
            ' default or a partly built string.
            Call S_MsgBox(ex.Message.ToString & vbCrLf & "P_GetTransDtUrikakeData", "S", 1)
            GoTo V05_Exit
        End Try
V05_Exit:
        ' The reader is closed before the command is disposed. The connection is closed last, and
        ' only if this call opened it.
        drMjr.Close()
        cmmMjr.Dispose()
        If blnOpen = True Then
            Call S_JetMdbCloseDataMdbRO()
        End If
' The early exits land here and skip the reader cleanup, because no command or reader exists on
' those paths.
EndProc:
        P_GetTransDtUrikakeData = strResult
    End Function


End Module
