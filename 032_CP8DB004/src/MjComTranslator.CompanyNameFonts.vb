' Reads the print font and layout settings for one print type from the CarPrn08.ini sections
' JnStyle_<type>_1 and JnStyle_<type>_2, and reads per-key default values from CarPrn17.ini.
' P_GetTransShameiFont fills its ByRef outputs with defaults and overrides them from the ini. It
' then calls P_GetTransShameiFontFromCP8DB, which repeats the same reads into module-level Pub
' variables and also sets the address style, postal-code spacing and seal-image flags. The caller
' copies back only the address style and spacing. The seal-image lookup queries TblMfCarEtc
' between opening and closing the read-only data connection.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32

Partial Module MjComTranslator

    '取引先情報のフォントイニシャルデータを元に設定されたフォントを共通変数にセットする関数
    Public Function P_GetTransShameiFont(ByVal InIntType As Integer, _
                                         ByRef OutStrFontName1 As String, ByRef OutDblFontSize1 As Double, ByRef OutBlnFontBold1 As Boolean, ByRef OutBlnFontItalic1 As Boolean, _
                                         ByRef OutStrFontName2 As String, ByRef OutDblFontSize2 As Double, ByRef OutBlnFontBold2 As Boolean, ByRef OutBlnFontItalic2 As Boolean, _
                                         ByRef OutIntAdressStyle As Integer, ByRef OutIntPostNoFolowing As Integer) As Boolean

        Dim IniBuf As String
        Dim BlnImage As Boolean

        ' The result stays False until the check after the Try block.
        P_GetTransShameiFont = False

        '初期値セット
        OutStrFontName1 = "ＭＳ 明朝"       'フォント名略称１
        OutDblFontSize1 = 10                'フォントサイズ名称１
        OutBlnFontBold1 = False             'フォント太文字名称１
        OutBlnFontItalic1 = False           'フォント斜文字名称１

        OutStrFontName2 = "ＭＳ 明朝"       'フォント名略称２
        OutDblFontSize2 = 10                'フォントサイズ名称２
        OutBlnFontBold2 = False             'フォント太文字名称２
        OutBlnFontItalic2 = False           'フォント斜文字名称２

        OutIntAdressStyle = 1                   'アルファベットタイプ＆番号２
        OutIntPostNoFolowing = 0                '郵便番号記号後スペース

        ' Any exception from the ini reads or the inner call is logged and swallowed. Outputs
        ' assigned before the failure keep their ini values, and the rest keep the defaults set
        ' above.
        Try
            '初期条件強制設定(取引先情報のフォントイニシャルが空白の時に初期値で印刷する為)
            '表示色
            IniBuf = P_IniRead(PubStrCurrentPath & "CarPrn08.ini", "JnStyle_" & CStr(InIntType) & "_1", "FontName", "")    'フォント名称１
            ' Appending a space before Trim turns a Nothing or blank result into "". Only a
            ' non-blank value replaces the default, and it is stored untrimmed.
            If Trim(IniBuf & VB.Space(1)) <> "" Then OutStrFontName1 = IniBuf
            IniBuf = P_IniRead(PubStrCurrentPath & "CarPrn08.ini", "JnStyle_" & CStr(InIntType) & "_1", "FontSize", "10")    'フォントサイズ名称１
            ' A size must be numeric and above zero. For example, "12.5" gives 12.5, while "0",
            ' "-3" or "abc" leave the default 10.
            If IsNumeric(Trim(IniBuf & VB.Space(1))) Then
                If CDbl(IniBuf) > 0 Then OutDblFontSize1 = CDbl(IniBuf)
            End If
            IniBuf = P_IniRead(PubStrCurrentPath & "CarPrn08.ini", "JnStyle_" & CStr(InIntType) & "_1", "FontBold", "0")    'フォント太文字名称１
            ' Only the exact text "1" sets bold. Values such as "True" or "2" leave it False.
            If Trim(IniBuf & VB.Space(1)) = "1" Then OutBlnFontBold1 = True
            IniBuf = P_IniRead(PubStrCurrentPath & "CarPrn08.ini", "JnStyle_" & CStr(InIntType) & "_1", "FontItalic", "0")    'フォント斜文字名称１
            If Trim(IniBuf & VB.Space(1)) = "1" Then OutBlnFontItalic1 = True

            IniBuf = P_IniRead(PubStrCurrentPath & "CarPrn08.ini", "JnStyle_" & CStr(InIntType) & "_2", "FontName", "")    'フォント名称２
            If Trim(IniBuf & VB.Space(1)) <> "" Then OutStrFontName2 = IniBuf
            IniBuf = P_IniRead(PubStrCurrentPath & "CarPrn08.ini", "JnStyle_" & CStr(InIntType) & "_2", "FontSize", "10")    'フォントサイズ名称２
            If IsNumeric(Trim(IniBuf & VB.Space(1))) Then
                If CDbl(IniBuf) > 0 Then OutDblFontSize2 = CDbl(IniBuf)
            End If
            IniBuf = P_IniRead(PubStrCurrentPath & "CarPrn08.ini", "JnStyle_" & CStr(InIntType) & "_2", "FontBold", "0")    'フォント太文字名称２
            If Trim(IniBuf & VB.Space(1)) = "1" Then OutBlnFontBold2 = True
            IniBuf = P_IniRead(PubStrCurrentPath & "CarPrn08.ini", "JnStyle_" & CStr(InIntType) & "_2", "FontItalic", "0")    'フォント斜文字名称２
            If Trim(IniBuf & VB.Space(1)) = "1" Then OutBlnFontItalic2 = True

            ' The inner call recomputes every font value into the Pub variables, but only the
            ' address style and postal-code spacing are copied from it into the outputs here.
            If P_GetTransShameiFontFromCP8DB(InIntType) Then
                '住所スタイル
                OutIntAdressStyle = PubIntAdressImage
                '郵便番号記号後スペース
                OutIntPostNoFolowing = PubIntPostNoSpace
            End If

        Catch ex As Exception
            Call S_DebugPrintCommon(ex.Message.ToString & " P_GetTransShameiFont ERR")
        End Try

        ' OutStrFontName1 starts as a non-empty name and is replaced only by a non-blank value, so
        ' this test passes on every path, including after a caught exception.
        If OutStrFontName1 <> "" Then
            '取引先情報の情報あり
            P_GetTransShameiFont = True   '取引先情報あり
        End If

    End Function

    ''' <summary>
    ''' Performs the same font reads as P_GetTransShameiFont, but writes them into the Pub
    ''' variables. It also sets PubIntAdressImage, PubIntPostNoSpace and the seal-image flags.
    ''' Exceptions from the ini reads are not caught inside this function.
    ''' </summary>
    Public Function P_GetTransShameiFontFromCP8DB(ByVal InIntType As Integer) As Boolean

        Dim IniBuf As String
        Dim BlnImage As Boolean

        P_GetTransShameiFontFromCP8DB = False

        '初期値セット
        PubstrFontName1 = "ＭＳ 明朝"       'フォント名略称１
        PubDblFontSize1 = 10                'フォントサイズ名称１
        PubBlnFontBold1 = False             'フォント太文字名称１
        PubBlnFontItalic1 = False           'フォント斜文字名称１

        PubstrFontName2 = "ＭＳ 明朝"       'フォント名略称２
        PubDblFontSize2 = 10                'フォントサイズ名称２
        PubBlnFontBold2 = False             'フォント太文字名称２
        PubBlnFontItalic2 = False           'フォント斜文字名称２

        '表示色
        IniBuf = P_IniRead(PubStrCurrentPath & "CarPrn08.ini", "JnStyle_" & CStr(InIntType) & "_1", "FontName", "")    'フォント名称１
        If Trim(IniBuf & VB.Space(1)) <> "" Then PubstrFontName1 = IniBuf
        IniBuf = P_IniRead(PubStrCurrentPath & "CarPrn08.ini", "JnStyle_" & CStr(InIntType) & "_1", "FontSize", "10")    'フォントサイズ名称１
        If IsNumeric(Trim(IniBuf & VB.Space(1))) Then
            If CDbl(IniBuf) > 0 Then PubDblFontSize1 = CDbl(IniBuf)
        End If
        IniBuf = P_IniRead(PubStrCurrentPath & "CarPrn08.ini", "JnStyle_" & CStr(InIntType) & "_1", "FontBold", "0")    'フォント太文字名称１
        If Trim(IniBuf & VB.Space(1)) = "1" Then PubBlnFontBold1 = True
        IniBuf = P_IniRead(PubStrCurrentPath & "CarPrn08.ini", "JnStyle_" & CStr(InIntType) & "_1", "FontItalic", "0")    'フォント斜文字名称１
        If Trim(IniBuf & VB.Space(1)) = "1" Then PubBlnFontItalic1 = True

        IniBuf = P_IniRead(PubStrCurrentPath & "CarPrn08.ini", "JnStyle_" & CStr(InIntType) & "_2", "FontName", "")    'フォント名称２
        If Trim(IniBuf & VB.Space(1)) <> "" Then PubstrFontName2 = IniBuf
        IniBuf = P_IniRead(PubStrCurrentPath & "CarPrn08.ini", "JnStyle_" & CStr(InIntType) & "_2", "FontSize", "10")    'フォントサイズ名称２
        If IsNumeric(Trim(IniBuf & VB.Space(1))) Then
            If CDbl(IniBuf) > 0 Then PubDblFontSize2 = CDbl(IniBuf)
        End If
        IniBuf = P_IniRead(PubStrCurrentPath & "CarPrn08.ini", "JnStyle_" & CStr(InIntType) & "_2", "FontBold", "0")    'フォント太文字名称２
        If Trim(IniBuf & VB.Space(1)) = "1" Then PubBlnFontBold2 = True
        IniBuf = P_IniRead(PubStrCurrentPath & "CarPrn08.ini", "JnStyle_" & CStr(InIntType) & "_2", "FontItalic", "0")    'フォント斜文字名称２
        If Trim(IniBuf & VB.Space(1)) = "1" Then PubBlnFontItalic2 = True

        '住所スタイル
        IniBuf = P_IniRead(PubStrCurrentPath & "CarPrn08.ini", "JnStyle_" & CStr(InIntType) & "_2", "AddressStyle", "X")    '住所スタイル
        ' The default address style depends on the type: types 2 and 4 get 1, and every other type
        ' gets 2. Only an ini value from 1 to 8 overrides it, and the fallback "X" is not numeric.
        If InIntType = 2 Or InIntType = 4 Then
            PubIntAdressImage = 1
        Else
            PubIntAdressImage = 2
        End If
        If IsNumeric(Trim(IniBuf & VB.Space(1))) Then
            ' For example, with type 3, "5" gives 5 and "9" keeps 2. CInt rounds fractions, so
            ' "8.4" is accepted as 8.
            If CInt(Trim(IniBuf & VB.Space(1))) >= 1 And CInt(Trim(IniBuf & VB.Space(1))) <= 8 Then
                PubIntAdressImage = CInt(Trim(IniBuf & VB.Space(1)))
            End If
        End If

        '郵便番号記号後スペース
        PubIntPostNoSpace = 0
        ' This is read from the _2 section. Only 0 or 1 is accepted, so "2" or a missing key
        ' leaves 0.
        IniBuf = P_IniRead(PubStrCurrentPath & "CarPrn08.ini", "JnStyle_" & CStr(InIntType) & "_2", "PostNoFollowingSpace", "0")    '郵便番号記号後スペース
        If IsNumeric(Trim(IniBuf & VB.Space(1))) Then
            If CInt(Trim(IniBuf & VB.Space(1))) >= 0 And CInt(Trim(IniBuf & VB.Space(1))) <= 1 Then
                PubIntPostNoSpace = CInt(Trim(IniBuf & VB.Space(1)))
            End If
        End If

        '*******************************************
        '事業者名　下段に印鑑画像を印刷する
        '下記の条件の時は印鑑画像の印刷とする
        '会社名が登録された会社であるかを調べる
        '郵便番号が登録された番号であるかを調べる
        '印刷指示区分が101,102,104,201,202,204であるかを調べる
        '印刷ファイル名はデータパス内の画像ファイル
        '*******************************************
        PubBlnJishaNmPrintPicture = False
        ' Both flags are cleared on every call, so a picture found for an earlier type does not
        ' carry over.
        PubStrJishaNmPrintPictureFile = ""
        ' The picture is considered only for one fixed company name and postal code, and only for
        ' type codes 101, 102, 104, 201, 202 and 204.
        If PubStr_UserName1 = "サンプル商事株式会社" And _
           PubStr_PostNo = "000-0000" And _
           (InIntType = 101 Or InIntType = 102 Or InIntType = 104 Or _
            InIntType = 201 Or InIntType = 202 Or InIntType = 204) Then
            '会社と郵便番号の登録あり

            Dim BlnOpen As Boolean
            BlnOpen = False

            ' The lookup runs only when PubBlnOpenModeDataRo is False. Otherwise the picture flags
            ' stay cleared.
            If PubBlnOpenModeDataRo = False Then
                'データベースオープンのモードが読込み専用でない時

                Dim StrOLEDBF As String
                Dim StrSQLF As String
                Dim StrSqlWhere As String
                Dim StrSqlOrder As String
                Dim StrSQL As String
                Dim CmDatRo As OleDb.OleDbCommand
                Dim drDatRo As OleDb.OleDbDataReader
                Dim DebugErr As System.Exception

                ' If the open fails, a message is shown and the function carries on with the
                ' picture flags False.
                If P_JetMdbOpenDataMDBRO() = False Then
                    Call S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                Else
                    BlnOpen = True

                    StrSQLF = "SELECT TblMfCarEtc.* "
                    StrOLEDBF = "FROM TblMfCarEtc "
                    ' InIntType is an Integer, so only digits are concatenated into the WHERE
                    ' clause. The query selects the group-6000 row whose DtlKey equals the type.
                    StrSqlWhere = "WHERE (GrpCd = 6000) and (DtlKey = " & CStr(InIntType) & ") "
                    StrSqlOrder = "ORDER BY DtlKey"

                    StrSQL = StrSQLF & StrOLEDBF & StrSqlWhere & StrSqlOrder
                    CmDatRo = New OleDb.OleDbCommand(StrSQL, PubCnDatRo)
                    drDatRo = CmDatRo.ExecuteReader

                    Try
                        ' Only the first returned row is examined.
                        drDatRo.Read()

                        If drDatRo.HasRows = True Then
                            ' The row qualifies when Suryo is "1" and Name2 is non-blank. Dir then
                            ' confirms that the file exists; for example, Name2 "seal.bmp" becomes
                            ' PubStrDataPath & "seal.bmp".
                            If Trim(drDatRo("Suryo").ToString & "") = "1" And _
                               Trim(drDatRo("Name2").ToString & "") <> "" Then
                                If Dir(PubStrDataPath & Trim(drDatRo("Name2").ToString & "")) <> "" Then
                                    PubBlnJishaNmPrintPicture = True
                                    PubStrJishaNmPrintPictureFile = PubStrDataPath & Trim(drDatRo("Name2").ToString & "")
                                End If
                            End If
                        End If

                    Catch DebugErr
                    End Try
                    ' The reader and command are released before the shared read-only connection
                    ' is closed.
                    drDatRo.Close()
                    CmDatRo.Dispose()

                    If BlnOpen = True Then
                        Call S_JetMdbCloseDataMdbRO()
                    End If
                End If

            End If
        End If

        '取引先情報の情報あり
        If PubstrFontName1 <> "" Or PubBlnJishaNmPrintPicture = True Then
            ' PubstrFontName1 is always non-empty here, for the same reason as in the caller, so
            ' reaching this line returns True.
            P_GetTransShameiFontFromCP8DB = True   '取引先情報あり
        End If

    End Function

    'INIファイル(CarPrn17.ini)から指定キーの既定値を取得する
    Public Function P_TransGetDefaultFile(ByVal InIntTargetkey As Integer) As String

        ' The wait cursor set here is restored only at the end of the function.
        P_TransGetDefaultFile = ""
        Cursor.Current = Cursors.WaitCursor

        ' These are per-key fallbacks: key 1 falls back to "0", and keys 2 to 5 fall back to "".
        ' Key 10 and unlisted keys also start as "".
        Select Case InIntTargetkey
            Case 1
                '進捗区分
                P_TransGetDefaultFile = CStr(0)
            Case 2
                '車体色
                P_TransGetDefaultFile = ""
            Case 3
                '注文日
                P_TransGetDefaultFile = ""
            Case 4
                '入荷日
                P_TransGetDefaultFile = ""
            Case 5
                '印刷日
                P_TransGetDefaultFile = ""
        End Select

        Dim StrBuf As String

        ' The section is "CarPrn17" and the key is the number as text. The stored value is decoded
        ' by P_StringDecode before it is checked.
        StrBuf = P_IniRead(PubStrCurrentPath & "CarPrn17.ini", "CarPrn17", CStr(InIntTargetkey), "")
        StrBuf = P_StringDecode(Trim(StrBuf & VB.Space(1)))

        Select Case InIntTargetkey
            Case 1
                '進捗区分
                If IsNumeric(Trim(StrBuf & VB.Space(1))) Then
                    ' Key 1 accepts any numeric value from 0 to 2. For example, "1.5" is returned
                    ' as "1.5", while "3" or "x" leaves "0".
                    If CDbl(Trim(StrBuf & VB.Space(1))) >= 0 And CDbl(Trim(StrBuf & VB.Space(1))) <= 2 Then
                        P_TransGetDefaultFile = Trim(StrBuf & VB.Space(1))
                    End If
                End If
            Case 2
                '車体色
                P_TransGetDefaultFile = Trim(StrBuf & VB.Space(1))
            Case 3
                '注文日
                P_TransGetDefaultFile = Trim(StrBuf & VB.Space(1))
            Case 4
                '入荷日
                P_TransGetDefaultFile = Trim(StrBuf & VB.Space(1))
            Case 5
                '印刷日
                P_TransGetDefaultFile = Trim(StrBuf & VB.Space(1))
            ' Key 10 returns the decoded value without validation. Any key not listed returns ""
            ' whatever the ini holds.
            Case 10
                P_TransGetDefaultFile = Trim(StrBuf & VB.Space(1))
        End Select

        ' The cursor is restored to the default on every path that reaches the end.
        Cursor.Current = Cursors.Default

    End Function

End Module
