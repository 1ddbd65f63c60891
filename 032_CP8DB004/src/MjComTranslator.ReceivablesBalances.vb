' Reads one customer's receivables row and returns it in one of three shapes: a tab-separated
' carry-over record chosen by target month, the current billing amount alone, or the first 53
' columns as strings. The row comes from TblDtUrikakeDataHan when PubIntProductOfKind is 2 and
' from TblDtUrikakeDataCP8 otherwise. All three functions follow the same sequence. They validate
' the customer code and open the read-only database through P_JetMdbOpenDataMDBRO only when
' PubBlnOpenModeDataRo shows it is not already open. They then query by CustomerCd over PubCnDatRo
' and read the first row, close the reader, dispose the command, and close the database only if
' the same call opened it. Errors raised while reading the row are shown through S_MsgBox and are
' not rethrown, so at that stage callers get a default or partial result rather than an exception.
Partial Module MjComTranslator
    '2010/11/10:PI-TX009:Start >>
    '============================================================================
    '機能　　：前回繰り越し（売掛データ）を取得
    '引数　　：InStrCustomerCd	　：検索パラメータ（顧客コード）
    '　　　　：InStrTargetYYYY	　：検索パラメータ（対象年）
    '　　　　：InStrTargetMM	　：検索パラメータ（対象月）
    '戻り値　：0\t0\t0\t0\t0\t0\t0\t0\t0\t0\t0\t0
    '============================================================================
    Public Function P_GetTransDtUrikakeDataBefore(ByVal InStrCustomerCd As String, ByVal InStrTargetYYYY As String, ByVal InStrTargetMM As String) As String
        ' True only when this call opened the database itself, so the close at the end never shuts
        ' a connection the caller had already opened; it is cleared before the open attempt so
        ' every later path sees a defined value.
        Dim bOpEnFlg As Boolean
        Dim StrSQL, StrSQL1, StrSQL2, StrSQL3 As String
        Dim CmdOleDb As OleDb.OleDbCommand
        Dim DtrOleDb As OleDb.OleDbDataReader
        ' Default result of eleven zero fields, each followed by a tab. Early returns hand back
        ' this string unchanged, the no-row path appends a twelfth "0", and a successful read
        ' replaces it entirely.
        Dim StrRtn As String = "0" & vbTab & _
                            "0" & vbTab & _
                            "0" & vbTab & _
                            "0" & vbTab & _
                            "0" & vbTab & _
                            "0" & vbTab & _
                            "0" & vbTab & _
                            "0" & vbTab & _
                            "0" & vbTab & _
                            "0" & vbTab & _
                            "0" & vbTab
        ' Year-month strings for the three stored periods (Konkai, Zenkai, Zzenkai), compared
        ' against StrTargetYMD to choose which period's amounts are returned; each is left empty
        ' when its year or month column is not numeric.
        Dim StrKonkaiTargetYMD As String
        Dim StrZenkaiTargetYMD As String
        Dim StrZzenkaiTargetYMD As String
        ' Target month built with the patterns 0000 and 00; the comparisons below are plain string
        ' comparisons, which follow month order because both sides use the same fixed widths, e.g.
        ' "201103" > "201012" holds as text just as it does as a date.
        Dim StrTargetYMD As String
        ' Scratch string reused for error messages and for building the returned fields before
        ' StartZankin is appended.
        Dim StrRtnTmp As String


        '// InStrCustomerCdが数字だった場合は以下を実行
        If IsNumeric(Trim(InStrCustomerCd & Space(1))) = False Then Return StrRtn

        '// InStrTargetYYYYが数字だった場合は以下を実行
        If IsNumeric(Trim(InStrTargetYYYY & Space(1))) = False Then Return StrRtn
        '// InStrTargetMMが数字だった場合は以下を実行
        If IsNumeric(Trim(InStrTargetMM & Space(1))) = False Then Return StrRtn

        '// Paramの月度を作成
        StrTargetYMD = MjComStringProc.P_NumFormatVB(Trim(InStrTargetYYYY & Space(1)), "0000") _
                        & MjComStringProc.P_NumFormatVB(Trim(InStrTargetMM & Space(1)), "00")

        '////////////////////////////////////////////////////////////////////////////////////////////
        '//  DBオープン　START
        '////////////////////////////////////////////////////////////////////////////////////////////
        bOpEnFlg = False    '見落とさない為
        '// 読込専用でDBオープン時には以下を実行
        If PubBlnOpenModeDataRo = False Then

            '// MDBオープン関数実行(読込専用)
            If P_JetMdbOpenDataMDBRO() = False Then
                ' Reached only when this call tried the open itself; the message is shown and the
                ' same default string is returned as for invalid input.
                StrRtnTmp = "データベースOPENエラー" & vbCrLf _
                            & "処理を中止します。"
                S_MsgBox(StrRtnTmp, "S", 1)
                '// 処理終了
                Return StrRtn
            End If

            '// OPENしたフラグを立てる
            bOpEnFlg = True
        End If


        '// SQL-SELECT文の設定
        StrSQL1 = "SELECT * " '********** 項目
        '2014-07-08 UPD ---------->>>>>
        If PubIntProductOfKind = 2 Then
            ' Product kind 2 reads the Han table and every other value reads the CP8 table;
            ' because both are queried with SELECT *, every column name read below must exist in
            ' whichever table is chosen.
            StrSQL2 = "FROM TblDtUrikakeDataHan "    '********** テーブル（売掛データ）
        Else
            ' The WHERE clause embeds CInt of the code, so a numeric code such as 1.5 passes
            ' IsNumeric and is rounded to 2, while one too large for Integer throws
            ' OverflowException into the Catch below.
            StrSQL2 = "FROM TblDtUrikakeDataCP8 "    '********** テーブル（売掛データ）
        End If
        '2014-07-08 UPD <<<<<----------
        Try
        '000 20130212 顧客毎に保有管理単位が異なるよう改修 >>>>>>>>>>
        StrSQL3 = "WHERE (CustomerCd = " & CInt(InStrCustomerCd) & ") "
        '000 20130212 顧客毎に保有管理単位が異なるよう改修 <<<<<<<<<<

        '//SQL文作成
        StrSQL = StrSQL1 & StrSQL2 & StrSQL3 & ";"

        '// SQL-SELECT文の設定
        CmdOleDb = New OleDb.OleDbCommand(StrSQL, PubCnDatRo)

        '// データリーダー設定
        DtrOleDb = CmdOleDb.ExecuteReader
        Catch
            ' CInt or ExecuteReader failed: the command is disposed only if it was created, the
            ' database is closed only if this call opened it, and the exception is rethrown to the
            ' caller, unlike failures while reading, which are only shown.
            If CmdOleDb IsNot Nothing Then CmdOleDb.Dispose()
            If bOpEnFlg = True Then S_JetMdbCloseDataMdbRO()
            Throw
        End Try

        ' Only the first row is read; if several rows share the customer code, the rest are
        ' ignored.
        Try
            '// Readメソッドでデータソースから行を取得
            DtrOleDb.Read()


            ' HasRows tells whether the query returned any row; when it did, the Read above has
            ' already positioned the reader on the first one.
            If DtrOleDb.HasRows = True Then
                '// 実売開始日が存在する場合は、実売開始日の年月をＳｔｒKonkaiTargetYMDに設定
                If (IsNumeric(DtrOleDb.Item("KonkaiTargetYYYY").ToString) = True) And (IsNumeric(DtrOleDb.Item("KonkaiTargetMM").ToString) = True) Then
                    '計上月度の年月をStrKonkaiTargetYMDに設定
                    StrKonkaiTargetYMD = MjComStringProc.P_NumFormatVB(Trim(DtrOleDb.Item("KonkaiTargetYYYY").ToString & Space(1)), "0000") & _
                                    MjComStringProc.P_NumFormatVB(Trim(DtrOleDb.Item("KonkaiTargetMM").ToString & Space(1)), "00")
                Else
                    ' A missing or non-numeric period yields an empty string, since DBNull becomes
                    ' an empty string through ToString; the selection below then skips it.
                    StrKonkaiTargetYMD = ""
                End If

                If (IsNumeric(DtrOleDb.Item("ZenkaiTargetYYYY").ToString) = True) And (IsNumeric(DtrOleDb.Item("ZenkaiTargetMM").ToString) = True) Then
                    '計上前月度の年月をStrZenkaiTargetYMDに設定
                    StrZenkaiTargetYMD = MjComStringProc.P_NumFormatVB(Trim(DtrOleDb.Item("ZenkaiTargetYYYY").ToString & Space(1)), "0000") & _
                                    MjComStringProc.P_NumFormatVB(Trim(DtrOleDb.Item("ZenkaiTargetMM").ToString & Space(1)), "00")
                Else
                    StrZenkaiTargetYMD = ""
                End If

                If (IsNumeric(DtrOleDb.Item("ZzenkaiTargetYYYY").ToString) = True) And (IsNumeric(DtrOleDb.Item("ZzenkaiTargetMM").ToString) = True) Then
                    '計上前々月度の年月をStrZzenkaiTargetYMDに設定
                    StrZzenkaiTargetYMD = MjComStringProc.P_NumFormatVB(Trim(DtrOleDb.Item("ZzenkaiTargetYYYY").ToString & Space(1)), "0000") & _
                                    MjComStringProc.P_NumFormatVB(Trim(DtrOleDb.Item("ZzenkaiTargetMM").ToString & Space(1)), "00")
                Else
                    StrZzenkaiTargetYMD = ""
                End If

                ' Periods are tried in the order Konkai, Zenkai, Zzenkai, and the first that is
                ' set, not 000000 and strictly earlier than the target wins. Example: target
                ' 201103, Konkai 201103, Zenkai 201102; Konkai is not earlier, so the Zenkai
                ' branch runs. If none qualifies, StrRtnTmp stays empty and the result holds only
                ' the StartZankin field.
                StrRtnTmp = ""

                '// ３つの実売開始日の年月の内一つでも符合した場合の処理を実行
                If (StrKonkaiTargetYMD <> "") And (StrKonkaiTargetYMD <> "000000") And (StrTargetYMD > StrKonkaiTargetYMD) Then

                    '// ３つの実売開始日の内　先に一致した開始日を選択
                    StrRtnTmp = "1" & vbTab

                    ' Each of the nine amount and tax columns is written as its CDbl value turned
                    ' back into text, or 0 when not numeric, so a stored "00120" becomes 120; both
                    ' IsNumeric and the conversion follow the current culture.
                    If IsNumeric(Trim(DtrOleDb.Item("KonkaiMaeSeikyuKin").ToString & Space(1))) = True Then
                        '// StrRtnに設定
                        StrRtnTmp = StrRtnTmp & CDbl(Trim(DtrOleDb.Item("KonkaiMaeSeikyuKin").ToString & Space(1))) & vbTab
                    Else
                        StrRtnTmp = StrRtnTmp & "0" & vbTab
                    End If

                    If IsNumeric(Trim(DtrOleDb.Item("KonkaiNukinKin").ToString & Space(1))) = True Then
                        '// StrRtnに設定
                        StrRtnTmp = StrRtnTmp & CDbl(Trim(DtrOleDb.Item("KonkaiNukinKin").ToString & Space(1))) & vbTab
                    Else
                        StrRtnTmp = StrRtnTmp & "0" & vbTab
                    End If

                    If IsNumeric(Trim(DtrOleDb.Item("KonkaiKurikoshiKin").ToString & Space(1))) = True Then
                        '// StrRtnに設定
                        StrRtnTmp = StrRtnTmp & CDbl(Trim(DtrOleDb.Item("KonkaiKurikoshiKin").ToString & Space(1))) & vbTab
                    Else
                        StrRtnTmp = StrRtnTmp & "0" & vbTab
                    End If

                    If IsNumeric(Trim(DtrOleDb.Item("KonkaiOkaiageKin").ToString & Space(1))) = True Then
                        '// StrRtnに設定
                        StrRtnTmp = StrRtnTmp & CDbl(Trim(DtrOleDb.Item("KonkaiOkaiageKin").ToString & Space(1))) & vbTab
                    Else
                        StrRtnTmp = StrRtnTmp & "0" & vbTab
                    End If

                    If IsNumeric(Trim(DtrOleDb.Item("KonkaiSeikyuTaxKin").ToString & Space(1))) = True Then
                        '// StrRtnに設定
                        StrRtnTmp = StrRtnTmp & CDbl(Trim(DtrOleDb.Item("KonkaiSeikyuTaxKin").ToString & Space(1))) & vbTab
                    Else
                        StrRtnTmp = StrRtnTmp & "0" & vbTab
                    End If

                    If IsNumeric(Trim(DtrOleDb.Item("KonkaiSeikyuKin").ToString & Space(1))) = True Then
                        '// StrRtnに設定
                        StrRtnTmp = StrRtnTmp & CDbl(Trim(DtrOleDb.Item("KonkaiSeikyuKin").ToString & Space(1))) & vbTab
                    Else
                        StrRtnTmp = StrRtnTmp & "0" & vbTab
                    End If

                    If IsNumeric(Trim(DtrOleDb.Item("KonkaiTaxRitsu").ToString & Space(1))) = True Then
                        '// StrRtnに設定
                        StrRtnTmp = StrRtnTmp & CDbl(Trim(DtrOleDb.Item("KonkaiTaxRitsu").ToString & Space(1))) & vbTab
                    Else
                        StrRtnTmp = StrRtnTmp & "0" & vbTab
                    End If

                    If IsNumeric(Trim(DtrOleDb.Item("KonkaiTaxKbn").ToString & Space(1))) = True Then
                        '// StrRtnに設定
                        StrRtnTmp = StrRtnTmp & CDbl(Trim(DtrOleDb.Item("KonkaiTaxKbn").ToString & Space(1))) & vbTab
                    Else
                        StrRtnTmp = StrRtnTmp & "0" & vbTab
                    End If

                    ' Last numeric field of the branch; the bill day that follows is copied as
                    ' trimmed text without any numeric check and may be empty. Flag, nine numbers
                    ' and bill day make eleven tab-terminated fields before StartZankin.
                    If IsNumeric(Trim(DtrOleDb.Item("KonkaiTaxHasuShori").ToString & Space(1))) = True Then
                        '// StrRtnに設定
                        StrRtnTmp = StrRtnTmp & CDbl(Trim(DtrOleDb.Item("KonkaiTaxHasuShori").ToString & Space(1))) & vbTab
                    Else
                        StrRtnTmp = StrRtnTmp & "0" & vbTab
                    End If

                    '// StrRtnに設定
                    StrRtnTmp = StrRtnTmp & Trim(DtrOleDb.Item("KonkaiBillDay").ToString & Space(1)) & vbTab

                ElseIf (StrZenkaiTargetYMD <> "") And (StrZenkaiTargetYMD <> "000000") And (StrTargetYMD > StrZenkaiTargetYMD) Then

                    '// ３つの実売開始日の内　先に一致した開始日を選択
                    StrRtnTmp = "2" & vbTab

                    ' Reached when Konkai is missing, 000000 or not earlier than the target; the
                    ' Zenkai columns follow in the same order and under the same CDbl-or-0 rule as
                    ' the Konkai branch.
                    If IsNumeric(Trim(DtrOleDb.Item("ZenkaiMaeSeikyuKin").ToString & Space(1))) = True Then
                        '// StrRtnに設定
                        StrRtnTmp = StrRtnTmp & CDbl(Trim(DtrOleDb.Item("ZenkaiMaeSeikyuKin").ToString & Space(1))) & vbTab
                    Else
                        StrRtnTmp = StrRtnTmp & "0" & vbTab
                    End If

                    If IsNumeric(Trim(DtrOleDb.Item("ZenkaiNukinKin").ToString & Space(1))) = True Then
                        '// StrRtnに設定
                        StrRtnTmp = StrRtnTmp & CDbl(Trim(DtrOleDb.Item("ZenkaiNukinKin").ToString & Space(1))) & vbTab
                    Else
                        StrRtnTmp = StrRtnTmp & "0" & vbTab
                    End If

                    If IsNumeric(Trim(DtrOleDb.Item("ZenkaiKurikoshiKin").ToString & Space(1))) = True Then
                        '// StrRtnに設定
                        StrRtnTmp = StrRtnTmp & CDbl(Trim(DtrOleDb.Item("ZenkaiKurikoshiKin").ToString & Space(1))) & vbTab
                    Else
                        StrRtnTmp = StrRtnTmp & "0" & vbTab
                    End If

                    If IsNumeric(Trim(DtrOleDb.Item("ZenkaiOkaiageKin").ToString & Space(1))) = True Then
                        '// StrRtnに設定
                        StrRtnTmp = StrRtnTmp & CDbl(Trim(DtrOleDb.Item("ZenkaiOkaiageKin").ToString & Space(1))) & vbTab
                    Else
                        StrRtnTmp = StrRtnTmp & "0" & vbTab
                    End If

                    If IsNumeric(Trim(DtrOleDb.Item("ZenkaiSeikyuTaxKin").ToString & Space(1))) = True Then
                        '// StrRtnに設定
                        StrRtnTmp = StrRtnTmp & CDbl(Trim(DtrOleDb.Item("ZenkaiSeikyuTaxKin").ToString & Space(1))) & vbTab
                    Else
                        StrRtnTmp = StrRtnTmp & "0" & vbTab
                    End If

                    If IsNumeric(Trim(DtrOleDb.Item("ZenkaiSeikyuKin").ToString & Space(1))) = True Then
                        '// StrRtnに設定
                        StrRtnTmp = StrRtnTmp & CDbl(Trim(DtrOleDb.Item("ZenkaiSeikyuKin").ToString & Space(1))) & vbTab
                    Else
                        StrRtnTmp = StrRtnTmp & "0" & vbTab
                    End If

                    If IsNumeric(Trim(DtrOleDb.Item("ZenkaiTaxRitsu").ToString & Space(1))) = True Then
                        '// StrRtnに設定
                        StrRtnTmp = StrRtnTmp & CDbl(Trim(DtrOleDb.Item("ZenkaiTaxRitsu").ToString & Space(1))) & vbTab
                    Else
                        StrRtnTmp = StrRtnTmp & "0" & vbTab
                    End If

                    If IsNumeric(Trim(DtrOleDb.Item("ZenkaiTaxKbn").ToString & Space(1))) = True Then
                        '// StrRtnに設定
                        StrRtnTmp = StrRtnTmp & CDbl(Trim(DtrOleDb.Item("ZenkaiTaxKbn").ToString & Space(1))) & vbTab
                    Else
                        StrRtnTmp = StrRtnTmp & "0" & vbTab
                    End If

                    If IsNumeric(Trim(DtrOleDb.Item("ZenkaiTaxHasuShori").ToString & Space(1))) = True Then
                        '// StrRtnに設定
                        StrRtnTmp = StrRtnTmp & CDbl(Trim(DtrOleDb.Item("ZenkaiTaxHasuShori").ToString & Space(1))) & vbTab
                    Else
                        StrRtnTmp = StrRtnTmp & "0" & vbTab
                    End If

                    '// StrRtnに設定
                    StrRtnTmp = StrRtnTmp & Trim(DtrOleDb.Item("ZenkaiBillDay").ToString & Space(1)) & vbTab

                ElseIf (StrZzenkaiTargetYMD <> "") And (StrZzenkaiTargetYMD <> "000000") And (StrTargetYMD > StrZzenkaiTargetYMD) Then
                    '// ３つの実売開始日の内　先に一致した開始日を選択
                    StrRtnTmp = "2" & vbTab
                    ' Third stored period, read from the Zzenkai columns; the flag written just
                    ' above is also 2, the same as for the Zenkai branch, so the flag alone does
                    ' not separate these two cases.
                    If IsNumeric(Trim(DtrOleDb.Item("ZzenkaiMaeSeikyuKin").ToString & Space(1))) = True Then
                        '// StrRtnに設定
                        StrRtnTmp = StrRtnTmp & CDbl(Trim(DtrOleDb.Item("ZzenkaiMaeSeikyuKin").ToString & Space(1))) & vbTab
                    Else
                        StrRtnTmp = StrRtnTmp & "0" & vbTab
                    End If

                    If IsNumeric(Trim(DtrOleDb.Item("ZzenkaiNukinKin").ToString & Space(1))) = True Then
                        '// StrRtnに設定
                        StrRtnTmp = StrRtnTmp & CDbl(Trim(DtrOleDb.Item("ZzenkaiNukinKin").ToString & Space(1))) & vbTab
                    Else
                        StrRtnTmp = StrRtnTmp & "0" & vbTab
                    End If

                    If IsNumeric(Trim(DtrOleDb.Item("ZzenkaiKurikoshiKin").ToString & Space(1))) = True Then
                        '// StrRtnに設定
                        StrRtnTmp = StrRtnTmp & CDbl(Trim(DtrOleDb.Item("ZzenkaiKurikoshiKin").ToString & Space(1))) & vbTab
                    Else
                        StrRtnTmp = StrRtnTmp & "0" & vbTab
                    End If

                    If IsNumeric(Trim(DtrOleDb.Item("ZzenkaiOkaiageKin").ToString & Space(1))) = True Then
                        '// StrRtnに設定
                        StrRtnTmp = StrRtnTmp & CDbl(Trim(DtrOleDb.Item("ZzenkaiOkaiageKin").ToString & Space(1))) & vbTab
                    Else
                        StrRtnTmp = StrRtnTmp & "0" & vbTab
                    End If

                    If IsNumeric(Trim(DtrOleDb.Item("ZzenkaiSeikyuTaxKin").ToString & Space(1))) = True Then
                        '// StrRtnに設定
                        StrRtnTmp = StrRtnTmp & CDbl(Trim(DtrOleDb.Item("ZzenkaiSeikyuTaxKin").ToString & Space(1))) & vbTab
                    Else
                        StrRtnTmp = StrRtnTmp & "0" & vbTab
                    End If

                    If IsNumeric(Trim(DtrOleDb.Item("ZzenkaiSeikyuKin").ToString & Space(1))) = True Then
                        '// StrRtnに設定
                        StrRtnTmp = StrRtnTmp & CDbl(Trim(DtrOleDb.Item("ZzenkaiSeikyuKin").ToString & Space(1))) & vbTab
                    Else
                        StrRtnTmp = StrRtnTmp & "0" & vbTab
                    End If

                    If IsNumeric(Trim(DtrOleDb.Item("ZzenkaiTaxRitsu").ToString & Space(1))) = True Then
                        '// StrRtnに設定
                        StrRtnTmp = StrRtnTmp & CDbl(Trim(DtrOleDb.Item("ZzenkaiTaxRitsu").ToString & Space(1))) & vbTab
                    Else
                        StrRtnTmp = StrRtnTmp & "0" & vbTab
                    End If

                    If IsNumeric(Trim(DtrOleDb.Item("ZzenkaiTaxKbn").ToString & Space(1))) = True Then
                        '// StrRtnに設定
                        StrRtnTmp = StrRtnTmp & CDbl(Trim(DtrOleDb.Item("ZzenkaiTaxKbn").ToString & Space(1))) & vbTab
                    Else
                        StrRtnTmp = StrRtnTmp & "0" & vbTab
                    End If

                    If IsNumeric(Trim(DtrOleDb.Item("ZzenkaiTaxHasuShori").ToString & Space(1))) = True Then
                        '// StrRtnに設定
                        StrRtnTmp = StrRtnTmp & CDbl(Trim(DtrOleDb.Item("ZzenkaiTaxHasuShori").ToString & Space(1))) & vbTab
                    Else
                        StrRtnTmp = StrRtnTmp & "0" & vbTab
                    End If

                    '// StrRtnに設定
                    StrRtnTmp = StrRtnTmp & Trim(DtrOleDb.Item("ZzenkaiBillDay").ToString & Space(1)) & vbTab
                End If

                '// StrRtnに設定
                If IsNumeric(Trim(DtrOleDb.Item("StartZankin").ToString & Space(1))) = True Then
                    '// StrRtnに設定
                    StrRtn = StrRtnTmp & CDbl(Trim(DtrOleDb.Item("StartZankin").ToString & Space(1)))
                Else
                    '// 関数の戻り値を設定（StartZankinが未設定の場合は0をセット）
                    StrRtn = StrRtnTmp & "0"
                End If

            Else
                '// 関数の戻り値を設定（該当データが存在しない場合）
                StrRtn = StrRtn & "0"
            End If

        Catch ex As Exception
            ' StrRtn is assigned only after every field has been read, so an error partway through
            ' the row leaves the default string and discards the partial StrRtnTmp.
            StrRtnTmp = ex.Message.ToString & vbCrLf & "P_GetTransDtUrikakeDataBefore"
            S_MsgBox(StrRtnTmp, "S", 1)
        End Try

        ' Reached after either outcome of the Try because its exceptions are swallowed; the reader
        ' is closed before the database is closed.
        DtrOleDb.Close()
        CmdOleDb.Dispose()

        ' Closes only a database this call opened, leaving an already open one for the caller.
        If bOpEnFlg = True Then
            '// 開いたＭＤＢクローズ処理
            S_JetMdbCloseDataMdbRO()
        End If


        '// 関数の戻り値を設定
        Return StrRtn

    End Function

    '2011/01/06:PT09BG-CAJ030:Start >>
    '============================================================================
    '機能　　：今回請求金額を取得
    '引数　　：InStrCustomerCd	　：検索パラメータ（顧客コード）
    '戻り値　：今回請求金額（取得できない場合は0）
    '============================================================================
    Public Function P_GetTransDtUrikakeDataKonKaiSeikyuKin(ByVal InStrCustomerCd As String) As String
        ' Same ownership rule as in P_GetTransDtUrikakeDataBefore: the database is closed at the
        ' end only when this call opened it.
        Dim bOpEnFlg As Boolean
        Dim StrSQL, StrSQL1, StrSQL2, StrSQL3 As String
        Dim CmdOleDb As OleDb.OleDbCommand
        Dim DtrOleDb As OleDb.OleDbDataReader
        ' Returned unchanged for a non-numeric or Nothing code (Nothing followed by a space trims
        ' to an empty string, which fails IsNumeric), a failed open, no row, a non-numeric
        ' KonkaiSeikyuKin, or an error while reading.
        Dim StrRtn As String = "0"
        Dim StrRtnTmp As String

        '// InStrCustomerCdが数字だった場合は以下を実行
        If IsNumeric(Trim(InStrCustomerCd & Space(1))) = False Then Return StrRtn

        '////////////////////////////////////////////////////////////////////////////////////////////
        '//  DBオープン　START
        '////////////////////////////////////////////////////////////////////////////////////////////
        bOpEnFlg = False    '見落とさない為
        '// 読込専用でDBオープン時には以下を実行
        If PubBlnOpenModeDataRo = False Then

            '// MDBオープン関数実行(読込専用)
            If P_JetMdbOpenDataMDBRO() = False Then
                StrRtnTmp = "データベースOPENエラー" & vbCrLf _
                            & "処理を中止します。"
                S_MsgBox(StrRtnTmp, "S", 1)
                '// 処理終了
                Return StrRtn
            End If

            '// OPENしたフラグを立てる
            bOpEnFlg = True
        End If


        '// SQL-SELECT文の設定
        StrSQL1 = "SELECT * " '********** 項目
        '2014-07-08 UPD ---------->>>>>
        If PubIntProductOfKind = 2 Then
            StrSQL2 = "FROM TblDtUrikakeDataHan "    '********** テーブル（売掛データ）
        Else
            StrSQL2 = "FROM TblDtUrikakeDataCP8 "    '********** テーブル（売掛データ）
        End If
        '2014-07-08 UPD <<<<<----------
        '000 20130212 顧客毎に保有管理単位が異なるよう改修 >>>>>>>>>>
        StrSQL3 = "WHERE (CustomerCd = " & CInt(InStrCustomerCd) & ") "
        '000 20130212 顧客毎に保有管理単位が異なるよう改修 <<<<<<<<<<

        '//SQL文作成
        StrSQL = StrSQL1 & StrSQL2 & StrSQL3 & ";"

        '// SQL-SELECT文の設定
        CmdOleDb = New OleDb.OleDbCommand(StrSQL, PubCnDatRo)

        '// データリーダー設定
        DtrOleDb = CmdOleDb.ExecuteReader

        ' Unlike the first function, the CInt conversion and ExecuteReader above sit outside any
        ' Try, so their exceptions go straight to the caller.
        Try
            '// Readメソッドでデータソースから行を取得
            DtrOleDb.Read()


            ' Only KonkaiSeikyuKin is used; no target month is checked and no period selection is
            ' made.
            If DtrOleDb.HasRows = True Then
                '// StrRtnに設定
                If IsNumeric(Trim(DtrOleDb.Item("KonkaiSeikyuKin").ToString & Space(1))) = True Then
                    ' The trimmed text is returned as stored rather than normalized through CDbl,
                    ' so " 1500.0 " comes back as 1500.0, whereas the first function would write
                    ' 1500.
                    StrRtn = Trim(DtrOleDb.Item("KonkaiSeikyuKin").ToString & "")
                End If
            End If

        Catch ex As Exception
            ' The message is shown and the default "0" is still returned.
            StrRtnTmp = ex.Message.ToString & vbCrLf & "P_GetTransDtUrikakeDataBefore"
            S_MsgBox(StrRtnTmp, "S", 1)
        End Try

        DtrOleDb.Close()
        CmdOleDb.Dispose()

        If bOpEnFlg = True Then
            '// 開いたＭＤＢクローズ処理
            S_JetMdbCloseDataMdbRO()
        End If


        '// 関数の戻り値を設定
        Return StrRtn

    End Function
    '2011/01/06:PT09BG-CAJ030:End <<

    '============================================================================
    '機能　　：売掛データを取得
    '引数　　：InStrCustomerCd　　　：検索パラメータ（顧客コード）
    '　　　　：OutStrTbl　　：検索結果（戻り値）
    '戻り値　：True=データが存在する、False=データが存在しない（又はエラー）
    '機能説明：売掛データを取得する。
    '============================================================================
    Public Function P_GetTransDtUrikakeDataALL(ByVal InStrCustomerCd As String, ByRef OutStrTbl() As String) As Boolean

        ' Stays False unless a row was found and all 53 columns were copied; the early Exit
        ' Function paths return the Boolean default, also False.
        Dim bRtnCd As Boolean = False       '// 初期値：Ｆａｌｓｅ
        Dim bOpEnFlg As Boolean
        Dim StrSQL, StrSQL1, StrSQL2, StrSQL3 As String
        Dim CmdOleDb As OleDb.OleDbCommand
        Dim DtrOleDb As OleDb.OleDbDataReader
        Dim StrRtnTmp As String

        Dim i As Integer

        ' Sized before any check so the caller always receives 53 slots (indexes 0 to 52), left as
        ' Nothing unless filled, even after an early exit.
        ReDim OutStrTbl(52)

        '// InStrCustomerCdが数字だった場合は以下を実行
        If IsNumeric(Trim(InStrCustomerCd & Space(1))) = False Then Exit Function

        '////////////////////////////////////////////////////////////////////////////////////////////
        '//  DBオープン　START
        '////////////////////////////////////////////////////////////////////////////////////////////
        bOpEnFlg = False    '見落とさない為
        '// 読込専用でDBオープン時には以下を実行
        If PubBlnOpenModeDataRo = False Then

            '// MDBオープン関数実行(読込専用)
            If P_JetMdbOpenDataMDBRO() = False Then
                StrRtnTmp = "データベースOPENエラー" & vbCrLf _
                            & "処理を中止します。"
                S_MsgBox(StrRtnTmp, "S", 1)
                '// 処理終了
                Exit Function
            End If

            '// OPENしたフラグを立てる
            bOpEnFlg = True
        End If


        '// SQL-SELECT文の設定
        StrSQL1 = "SELECT * " '********** 項目
        '2014-07-08 UPD ---------->>>>>
        If PubIntProductOfKind = 2 Then
            ' Column positions read below follow the column order of whichever table is chosen
            ' here, since the query uses SELECT *.
            StrSQL2 = "FROM TblDtUrikakeDataHan "    '********** テーブル（売掛データ）
        Else
            StrSQL2 = "FROM TblDtUrikakeDataCP8 "    '********** テーブル（売掛データ）
        End If
        '2014-07-08 UPD <<<<<----------
        '000 20130212 顧客毎に保有管理単位が異なるよう改修 >>>>>>>>>>
        StrSQL3 = "WHERE (CustomerCd = " & CInt(InStrCustomerCd) & ") "
        '000 20130212 顧客毎に保有管理単位が異なるよう改修 <<<<<<<<<<

        '//SQL文作成
        StrSQL = StrSQL1 & StrSQL2 & StrSQL3 & ";"

        '// SQL-SELECT文の設定
        CmdOleDb = New OleDb.OleDbCommand(StrSQL, PubCnDatRo)

        '// データリーダー設定
        DtrOleDb = CmdOleDb.ExecuteReader

        ' Only the first matching row is copied; the CInt conversion and ExecuteReader above are
        ' outside this Try, so their exceptions reach the caller.
        Try
            '// Readメソッドでデータソースから行を取得
            DtrOleDb.Read()

            If DtrOleDb.HasRows = True Then

                ' Copies columns by ordinal, with DBNull values becoming empty strings. If the
                ' table has fewer than 53 columns, DtrOleDb(i) throws and the message is shown.
                ' bRtnCd then stays False, but the slots filled so far remain in OutStrTbl.
                For i = 0 To 52
                    '// StrRtnに設定
                    OutStrTbl(i) = DtrOleDb(i).ToString
                Next

                ' Set only after the whole loop has finished, so True guarantees that every slot
                ' holds a column value.
                bRtnCd = True
            End If

        Catch ex As Exception
            StrRtnTmp = ex.Message.ToString & vbCrLf & "P_GetTransDtUrikakeDataALL"
            S_MsgBox(StrRtnTmp, "S", 1)
        End Try

        ' The reader is closed and the command disposed before any database close, as in the other
        ' two functions.
        DtrOleDb.Close()
        CmdOleDb.Dispose()

        If bOpEnFlg = True Then
            '// 開いたＭＤＢクローズ処理
            S_JetMdbCloseDataMdbRO()
        End If

        '// 関数の戻り値を設定
        Return bRtnCd
    End Function
    '2010/11/10:PI-TX009:End <<
End Module
