' Reads print styling for two company-name lines from CarPrn08.ini, along with an address style
' and a post-number spacing flag, and separately reads one decoded setting from CarPrn17.ini.
' P_GetTransShameiFont fills its ByRef outputs with defaults and overlays INI values from sections
' JnStyle_<type>_1 and JnStyle_<type>_2. It then calls P_GetTransShameiFontFromCP8DB, which
' repeats the same font reads into shared Pub variables and also sets PubIntPutStyleAdrs and
' PubBlnAdrsPnSpace, which the caller copies back. For a few type codes and one configured user
' name and postal code, that second function also looks up an image file through the read-only
' database table TblMfCarEtc and records it in shared picture fields. P_TransGetDefaultFile works
' on its own and shows a wait cursor while it reads.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms
Imports System.Math
Partial Module MjComTranslator

    '機能：住所印字スタイル（フォント種別設定）
    'しき：P_GetTransShameiFont()
    '       P_GetTransShameiFont (in indtype int,
    '                        ByRef OutStrFontName1 As String,
    '                        ByRef OutDblFontSize1 As Double,
    '                        ByRef OutBlnFontBold1 As Boolean,
    '                        ByRef OutBlnFontItalic1 As Boolean,
    '                        ByRef OutStrFontName2 As String,
    '                        ByRef OutDblFontSize2 As Double,
    '                        ByRef OutBlnFontBold2 As Boolean,
    '                        ByRef OutBlnFontItalic2 As Boolean,
    '                        ByRef OutIntAdressStyle As Integer,
    '                        ByRef OutIntPostNoFolowing As Integer) As Boolean
    '
    '  戻り値:印字データ有り[True:印字データors印字位置情報のみ]/なし[False]
    '	引き数: InIntType       : 運送種類(1:登録陸運局/2:陸運局/3:登録運輸支局/4:運輸支局)
    '                          : 請求書発行種類(1:請求書発行/2:納品請求書発行/3:請求書送付状)
    '         : OutStrFontName1: 社名フォント名1を返す
    '         : OutDblFontSize1: 社名フォントサイズ1を返す
    '         : OutBlnFontBold1: 社名フォント太字1を返す
    '         : OutStrFontName2: 社名フォント名2を返す
    '         : OutDblFontSize2: 社名フォントサイズ2を返す
    '         : OutBlnFontBold2: 社名フォント太字2を返す
    '         : OutIntAdressStyle :住所印字スタイルを返す
    '         : OutIntPostNoFolowing :郵便番号の後ろスペースの有無(0:なし/1:あり)
    '機能説明: フォント種別を条件に設定する
    '作  成:   2012.03.22
    Public Function P_GetTransShameiFont(ByVal InIntType As Integer,
                                         ByRef OutStrFontName1 As String,
                                         ByRef OutDblFontSize1 As Double,
                                         ByRef OutBlnFontBold1 As Boolean,
                                         ByRef OutBlnFontItalic1 As Boolean,
                                         ByRef OutStrFontName2 As String,
                                         ByRef OutDblFontSize2 As Double,
                                         ByRef OutBlnFontBold2 As Boolean,
                                         ByRef OutBlnFontItalic2 As Boolean,
                                         ByRef OutIntAdressStyle As Integer,
                                         ByRef OutIntPostNoFolowing As Integer) As Boolean

        ' StrKeyData is reused for every INI read, so each value is checked and copied out before
        ' the next read overwrites it.
        Dim StrKeyData As String                        'Iniキャプチャー用
        P_GetTransShameiFont = 0

        ' Defaults are set before the Try so that every output has a value even if a later INI
        ' read throws; INI values only overlay them.
        OutStrFontName1 = "ＭＳ 明朝"
        OutDblFontSize1 = 10
        OutBlnFontBold1 = 0
        OutBlnFontItalic1 = 0
        OutStrFontName2 = "ＭＳ 明朝"
        OutDblFontSize2 = 10
        OutBlnFontBold2 = 0
        OutBlnFontItalic2 = 0
        OutIntAdressStyle = 1
        OutIntPostNoFolowing = 0

        Try
            StrKeyData = P_IniRead(PubStrCurrentPath & "CarPrn08.ini",
                            "JnStyle_" & InIntType & "_1", "FontName", "")

            ' Appending a space before Trim turns a missing value into a string, so a blank or
            ' whitespace-only entry compares equal to "" and keeps the default font name.
            If Trim(StrKeyData & Space(1)) <> "" Then
                'INIに記憶している名前（フォント種別番号）をセット
                OutStrFontName1 = StrKeyData
            End If

            StrKeyData = P_IniRead(PubStrCurrentPath & "CarPrn08.ini",
                            "JnStyle_" & InIntType & "_1", "FontSize", "10")

            ' A size is taken only if it is numeric and above zero: "12" gives 12, while "0", "-3"
            ' or "abc" keep 10. The string goes into the Double by implicit conversion under
            ' Option Strict Off.
            If IsNumeric(Trim(StrKeyData & Space(1))) = True Then
                If CDbl(StrKeyData) > 0 Then
                    OutDblFontSize1 = StrKeyData
                End If
            End If

            StrKeyData = P_IniRead(PubStrCurrentPath & "CarPrn08.ini",
                                   "JnStyle_" & InIntType & "_1", "FontBold", "0")
            ' Only the exact trimmed value "1" turns bold on, so "true", "2" or a blank entry all
            ' leave it False.
            If Trim(StrKeyData & Space(1)) = "1" Then
                OutBlnFontBold1 = True
            End If

            StrKeyData = P_IniRead(PubStrCurrentPath & "CarPrn08.ini",
                                   "JnStyle_" & InIntType & "_1", "FontItalic", "0")
            If Trim(StrKeyData & Space(1)) = "1" Then
                OutBlnFontItalic1 = True
            End If



            ' The second name line reads the same four keys from the _2 section, under the same
            ' rules as the first.
            StrKeyData = P_IniRead(PubStrCurrentPath & "CarPrn08.ini",
                            "JnStyle_" & InIntType & "_2", "FontName", "")

            If Trim(StrKeyData & Space(1)) <> "" Then
                'INIに記憶している名前（フォント種別番号）をセット
                OutStrFontName2 = StrKeyData
            End If

            StrKeyData = P_IniRead(PubStrCurrentPath & "CarPrn08.ini",
                            "JnStyle_" & InIntType & "_2", "FontSize", "10")

            If IsNumeric(Trim(StrKeyData & Space(1))) = True Then
                If CDbl(StrKeyData) > 0 Then
                    OutDblFontSize2 = StrKeyData
                End If
            End If

            StrKeyData = P_IniRead(PubStrCurrentPath & "CarPrn08.ini",
                                   "JnStyle_" & InIntType & "_2", "FontBold", "0")
            If Trim(StrKeyData & Space(1)) = "1" Then
                OutBlnFontBold2 = True
            End If

            StrKeyData = P_IniRead(PubStrCurrentPath & "CarPrn08.ini",
                                   "JnStyle_" & InIntType & "_2", "FontItalic", "0")
            If Trim(StrKeyData & Space(1)) = "1" Then
                OutBlnFontItalic2 = True
            End If

            ' The address style and post-number spacing come only from the shared variables this
            ' call sets. If it returns False or throws, the outputs keep style 1 and spacing 0.
            If P_GetTransShameiFontFromCP8DB(InIntType) = True Then
                OutIntAdressStyle = PubIntPutStyleAdrs
                ' The Boolean flag is mapped to 1 or 0 to match the integer output's documented
                ' meaning.
                OutIntPostNoFolowing = If(PubBlnAdrsPnSpace, 1, 0)
            End If

        Catch ex As Exception
            ' Errors are only logged, and execution still reaches the return check with whatever
            ' outputs were set before the failure.
            Call S_DebugPrintCommon(ex.Message.ToString & " P_GetTransShameiFont ERR")
        End Try
        
        ' The first font name starts non-empty and is only ever replaced by a non-blank INI value,
        ' so this test passes after any path through the Try.
        If OutStrFontName1 <> "" Then P_GetTransShameiFont = True

    End Function

    '機能：住所印字スタイル（フォント種別設定）
    '     フォント種別読込を行う
    'しき：P_GetTransShameiFontFromCP8DB()
    '       P_GetTransShameiFontFromCP8DB (
    '                        byVal InIntType As Integer,
    '                        ) As boolean
    '  戻り値:印字データ有り[True:印字データors印字位置情報のみ]/なし[False]
    '	引き数:  InIntType       : 運送種類(1:登録陸運局/2:陸運局/3:登録運輸支局/4:運輸支局)
    '                          : : 請求書発行種類(1:請求書発行/2:納品請求書発行/3:請求書送付状)
    '作  成:   2019.01.22
    Public Function P_GetTransShameiFontFromCP8DB(ByVal InIntType As Integer) As Boolean        '

        Dim StrTmpFontSyubetsu As String

        P_GetTransShameiFontFromCP8DB = 0

        ' These shared fields are reset on every call so that values from an earlier type do not
        ' carry over when the INI lacks a key.
        PubStrFontNameJisha1 = "ＭＳ 明朝"
        PubDblFontSizeJisha1 = 10
        PubBlnFontBoldJisha1 = False
        PubBlnFontItalicJisha1 = False
        PubStrFontNameJisha2 = "ＭＳ 明朝"
        PubDblFontSizeJisha2 = 10
        PubBlnFontBoldJisha2 = False
        PubBlnFontItalicJisha2 = False

        '社名１
        StrTmpFontSyubetsu = P_IniRead(PubStrCurrentPath & "CarPrn08.ini",
                                       "JnStyle_" & InIntType & "_1", "FontName", "")
        ' This uses the same blank guard as P_GetTransShameiFont, but there is no Try here, so an
        ' exception from a read reaches the caller's handler.
        If Trim(StrTmpFontSyubetsu & Space(1)) <> "" Then
            PubStrFontNameJisha1 = StrTmpFontSyubetsu
        End If
        StrTmpFontSyubetsu = P_IniRead(PubStrCurrentPath & "CarPrn08.ini",
                                   "JnStyle_" & InIntType & "_1", "FontSize", "10")

        If IsNumeric(Trim(StrTmpFontSyubetsu & Space(1))) Then
            If CDbl(StrTmpFontSyubetsu) > 0 Then
                PubDblFontSizeJisha1 = StrTmpFontSyubetsu
            End If
        End If

        StrTmpFontSyubetsu = P_IniRead(PubStrCurrentPath & "CarPrn08.ini",
                                   "JnStyle_" & InIntType & "_1", "FontBold", "0")

        If Trim(StrTmpFontSyubetsu & Space(1)) = "1" Then
            PubBlnFontBoldJisha1 = True
        End If

        StrTmpFontSyubetsu = P_IniRead(PubStrCurrentPath & "CarPrn08.ini",
                                   "JnStyle_" & InIntType & "_1", "FontItalic", "0")

        If Trim(StrTmpFontSyubetsu & Space(1)) = "1" Then
            PubBlnFontItalicJisha1 = True
        End If

        StrTmpFontSyubetsu = P_IniRead(PubStrCurrentPath & "CarPrn08.ini",
                                   "JnStyle_" & InIntType & "_2", "FontName", "")

        If Trim(StrTmpFontSyubetsu & Space(1)) <> "" Then
            PubStrFontNameJisha2 = StrTmpFontSyubetsu
        End If
        StrTmpFontSyubetsu = P_IniRead(PubStrCurrentPath & "CarPrn08.ini",
                                   "JnStyle_" & InIntType & "_2", "FontSize", "10")

        If IsNumeric(Trim(StrTmpFontSyubetsu & Space(1))) Then
            If CDbl(StrTmpFontSyubetsu) > 0 Then
                PubDblFontSizeJisha2 = StrTmpFontSyubetsu
            End If
        End If

        StrTmpFontSyubetsu = P_IniRead(PubStrCurrentPath & "CarPrn08.ini",
                                   "JnStyle_" & InIntType & "_2", "FontBold", "0")
        If Trim(StrTmpFontSyubetsu & Space(1)) = "1" Then
            PubBlnFontBoldJisha2 = True
        End If
        StrTmpFontSyubetsu = P_IniRead(PubStrCurrentPath & "CarPrn08.ini",
                                   "JnStyle_" & InIntType & "_2", "FontItalic", "0")
        If Trim(StrTmpFontSyubetsu & Space(1)) = "1" Then
            PubBlnFontItalicJisha2 = True
        End If

        ' AddressStyle is read with the default "X", which is not numeric, so a missing key falls
        ' through to the type-based default below.
        StrTmpFontSyubetsu = P_IniRead(PubStrCurrentPath & "CarPrn08.ini",
                                   "JnStyle_" & InIntType & "_2", "AddressStyle", "X")

        ' Types 2 and 4 default to address style 1 and every other type to 2; for example, type 3
        ' with no key gives 2.
        If InIntType = 2 Or InIntType = 4 Then
            PubIntPutStyleAdrs = 1
        Else
            PubIntPutStyleAdrs = 2
        End If
        ' An INI value overrides the default only when it is numeric and between 1 and 8 after
        ' CInt. "5" gives 5, "9" or "0" keep the default, and "3.6" rounds to 4 before the range
        ' check.
        If IsNumeric(Trim(StrTmpFontSyubetsu & Space(1))) Then
            If CInt(Trim(StrTmpFontSyubetsu & Space(1))) >= 1 And CInt(Trim(StrTmpFontSyubetsu & Space(1))) <= 8 Then

                PubIntPutStyleAdrs = CInt(Trim(StrTmpFontSyubetsu & Space(1)))
            End If
        End If

        StrTmpFontSyubetsu = P_IniRead(PubStrCurrentPath & "CarPrn08.ini",
                                   "JnStyle_" & InIntType & "_2", "PostNoFollowingSpace", "0")

        ' Only a trimmed "1" enables the space after the post number. Any other value, blank
        ' included, sets False explicitly, which clears a True left by an earlier call.
        If Trim(StrTmpFontSyubetsu & "") = "1" Then
            PubBlnAdrsPnSpace = True
        Else

            PubBlnAdrsPnSpace = False
        End If

        '0012.AddstSta
        PubBlnJishaNmPrintPicture = False
        ' The picture fields are cleared on every call and are set again only if the lookup below
        ' finds an existing file.
        PubStrJishaNmPrintPictureFile = ""


        ' The database lookup runs only for one specific user name and postal code, and only for
        ' type codes 101, 102, 104, 201, 202 and 204; every other case returns with no picture.
        If PubStr_UserName1 = "架空商事株式会社" And PubStr_PostNo = "000-0000" Then
            If (InIntType = 101 Or InIntType = 102 Or InIntType = 104 Or _
            InIntType = 201 Or InIntType = 202 Or InIntType = 204) Then
                Dim BlnTentativeOpenDB As Boolean
                BlnTentativeOpenDB = 0


                ' If the read-only connection is already open, this method neither opens nor
                ' closes it, because AndAlso makes the open attempt only when it was closed.
                BlnTentativeOpenDB = Not PubBlnOpenModeDataRo
                    If BlnTentativeOpenDB AndAlso P_JetMdbOpenDataMDBRO(True) = False Then
                        ' If the open fails, a message is shown and the picture fields stay
                        ' cleared.
                        Call S_MsgBox("データベースOPENエラー" & vbNewLine & "処理を中止します。", "S", 1)
                    Else

                        Dim BlnTblMfCarEtc As Boolean
                        Dim StrTblMfCarEtcSql1 As String                     'SQL文字列用
                        Dim StrTblMfCarEtcSql2 As String                     'SQL文字列用
                        Dim StrTblMfCarEtcSql3 As String                     'SQL文字列用
                        Dim StrTblMfCarEtcSql4 As String                     'SQL文字列用
                        Dim StrTblMfCarEtcSql5 As String                     'SQL文字列用
                        Dim TblMfCarEtcDataSet As OleDb.OleDbCommand         'データセットオブジェクト
                        Dim TblMfCarEtcDataReader As OleDb.OleDbDataReader   'データリーダオブジェクト
                        BlnTblMfCarEtc = True

                        StrTblMfCarEtcSql2 = "SELECT TblMfCarEtc.* "
                        StrTblMfCarEtcSql1 = "FROM TblMfCarEtc "
                        ' InIntType is an Integer, so the key is inserted as a number; the query
                        ' selects the GrpCd 6000 entry whose DtlKey equals the type.
                        StrTblMfCarEtcSql3 = "WHERE (GrpCd = 6000) and " & _
                                    "(DtlKey = " & InIntType & ") "
                        StrTblMfCarEtcSql4 = "ORDER BY DtlKey"
                        StrTblMfCarEtcSql5 = StrTblMfCarEtcSql2 & StrTblMfCarEtcSql1 & StrTblMfCarEtcSql3 & StrTblMfCarEtcSql4
                        TblMfCarEtcDataSet = New OleDb.OleDbCommand(StrTblMfCarEtcSql5, PubCnDatRo)
                        TblMfCarEtcDataReader = TblMfCarEtcDataSet.ExecuteReader
                        Try
                            ' Only the first row is read, and HasRows is false when no row
                            ' matches, which leaves the picture fields cleared.
                            TblMfCarEtcDataReader.Read()

                            If TblMfCarEtcDataReader.HasRows Then
                                ' A row enables a picture only when Suryo is "1" and Name2 is
                                ' non-blank; Name2 is treated as a file name relative to
                                ' PubStrDataPath.
                                If Trim(TblMfCarEtcDataReader("Suryo").ToString & "") = "1" And _
                                Not Trim(TblMfCarEtcDataReader("Name2").ToString & "") = "" Then
                                    ' Dir returns an empty string when the file is absent, so a
                                    ' configured but missing image is ignored.
                                    If Dir(PubStrDataPath & Trim(TblMfCarEtcDataReader("Name2").ToString & ""), FileAttribute.Normal) <> "" Then

                                        PubBlnJishaNmPrintPicture = True
                                        PubStrJishaNmPrintPictureFile = PubStrDataPath & Trim(TblMfCarEtcDataReader("Name2").ToString & "")
                                    End If
                                End If
                            End If
                        Catch ex As Exception
                        End Try
                        ' The reader and command are released after the Try, so they are freed
                        ' even when reading a column throws.
                        TblMfCarEtcDataReader.Close()                                           'データリーダクローズ
                        TblMfCarEtcDataSet.Dispose()

                        ' The connection is closed only when this method opened it, which keeps a
                        ' connection the caller already had open.
                        If BlnTentativeOpenDB = True Then
                            S_JetMdbCloseDataMdbRO()
                        End If
                    End If

            End If

        End If

        ' The result is True when a first-line font name is set or a picture file was found.
        If PubStrFontNameJisha1 <> "" Or PubBlnJishaNmPrintPicture = True Then P_GetTransShameiFontFromCP8DB = True

    End Function

    '機能：送り状の帳票テンプレートチェック
    'しき：P_TransGetDefaultFile()
    '
    '  戻り値:なし
    '	引き数:InInttargetkey 運送形態
    '作  成:   2011.11.08
    Public Function P_TransGetDefaultFile(ByVal InIntTargetkey As Integer) As String
        Dim StrKeyData As String
        P_TransGetDefaultFile = ""
        ' The wait cursor is shown while the INI is read and is set back to the default at the
        ' end.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' This starting value is what a caller gets when the later check fails. Key 1 starts as
        ' "0" through implicit conversion, while keys 2 to 5 and any other key start as "".
        Select Case InIntTargetkey
            Case 1
                P_TransGetDefaultFile = 0
            Case 2, 3, 4, 5
                P_TransGetDefaultFile = ""
        End Select
        Try

        Catch ex As Exception
            Exit Function
        End Try

        ' The key name is the number itself, so key 3 reads entry "3" from section CarPrn17; the
        ' stored value passes through P_StringDecode before use.
        StrKeyData = P_IniRead(PubStrCurrentPath & "CarPrn17.ini",
                               "CarPrn17", InIntTargetkey, "")

        'データの復号処理
        StrKeyData = P_StringDecode(Trim(StrKeyData & Space(1)))

        Select Case InIntTargetkey
            Case 1
                ' Key 1 accepts only a number from 0 to 2, so "2" is returned while "5" or "abc"
                ' leave "0".
                If IsNumeric(Trim(StrKeyData & Space(1))) Then
                    If CDbl(Trim(StrKeyData & Space(1))) >= 0 And CDbl(Trim(StrKeyData & Space(1))) <= 2 Then
                        P_TransGetDefaultFile = Trim(StrKeyData & Space(1))
                    End If
                End If
            ' Keys 2 to 5 and key 10 return the decoded, trimmed value as it is, which may be
            ' empty. Key 10 has no preset above, so it also starts as "".
            Case 2, 3, 4, 5
                P_TransGetDefaultFile = Trim(StrKeyData & Space(1))
            Case 10
                P_TransGetDefaultFile = Trim(StrKeyData & Space(1))
        End Select

        Try

        Catch ex As Exception
            Exit Function
        End Try

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Function

End Module
