''' <summary>
''' Guesses the character encoding of a byte array and returns one of the names "JIS", "UNICODEBIG",
''' "UNICODE", "UTF8", "UTF7", "SJIS" or "EUC". JudgeCode calls one scorer per encoding. Each scorer
''' looks at no more than the first JUDGESIZEMAX bytes, awards points to byte runs that fit that
''' encoding, and scales the total to a percentage of two points per scanned byte. Called with
''' fixFlag True, the JIS, UTF-16 and UTF-8 scorers return JUDGEFIX as soon as they meet an escape
''' sequence or byte-order mark, and JudgeCode returns the first encoding whose score reaches
''' JUDGEFIX. Otherwise the highest score decides. The module keeps no state between calls and only
''' reads the array.
''' </summary>
Module TextEncodingJudge
    '   第三版
#Const TRACE = True

    ''' <summary>
    ''' Marker score for a certain match; every scorer's percentage stays at or below 100, because
    ''' no branch awards more than two points per byte, so 9999 cannot be confused with a computed
    ''' score.
    ''' </summary>
    Private Const JUDGEFIX As Integer = 9999
    ''' <summary>
    ''' Scans cover indices 0 to 999 at most, though a multi-byte check that starts near index 999
    ''' may still read a few bytes beyond it.
    ''' </summary>
    Private Const JUDGESIZEMAX As Integer = 1000
    ''' <summary>
    ''' One point per single-byte character and two per byte of a recognised multi-byte character,
    ''' so text of pure ASCII scores 50 and text made only of valid multi-byte characters scores
    ''' 100.
    ''' </summary>
    Private Const SingleByteWeight As Integer = 1
    Private Const Multi_ByteWeight As Integer = 2

    ''' <summary>
    ''' The array is passed ByRef but never written. A Nothing array makes the first UBound call
    ''' throw outside any Try. An empty array gives every scorer 0, so the result is "SJIS".
    ''' </summary>
    Public Function JudgeCode(ByRef bytCode() As Byte) As String
        Dim strEncode As String
        Dim length As Long

        strEncode = "SJIS" '初期値
        ' JIS runs first, so a recognised escape sequence anywhere in the window wins over any
        ' byte-order mark; the variable length holds the JIS score, not a byte count.
        length = JudgeJIS(bytCode, True) 'JIS(ESC+)
        If length >= JUDGEFIX Then
            strEncode = "JIS"
            Return strEncode
        End If
        Dim u, ub As Long

        ' The byte-order-mark tests run big-endian UTF-16, then little-endian, then UTF-8, and
        ' each accepts a mark wherever its scan lands in the window, not only at offset 0.
        ub = JudgeUNIBIG(bytCode, True)
        If ub >= JUDGEFIX Then
            strEncode = "UNICODEBIG"
            Return strEncode
        End If

        u = JudgeUNI(bytCode, True)
        If u >= JUDGEFIX Then
            strEncode = "UNICODE"
            Return strEncode
        End If


        Dim utf8, utf7 As Long
        utf8 = JudgeUTF8(bytCode, True)
        If utf8 >= JUDGEFIX Then
            strEncode = "UTF8"
            Return strEncode
        End If

        utf7 = JudgeUTF7(bytCode, True)
        If utf7 >= JUDGEFIX Then
            strEncode = "UTF7"
            Return strEncode
        End If

        Dim sjis As Long
        sjis = JudgeSJIS(bytCode, True)
        If sjis >= JUDGEFIX Then
            strEncode = "SJIS"
            Return strEncode
        End If

        Dim euc As Long

        euc = JudgeEUC(bytCode, True)
        If euc >= JUDGEFIX Then
            strEncode = "EUC"
            Return strEncode
        End If


#If TRACE Then
        ' Compiled only while the TRACE constant at the top of the module is True; it writes a
        ' separator to the Trace listeners.
        Trace.WriteLine("--------")
#End If
        ' The largest of the six scores always satisfies its own branch, so strEncode is always
        ' reassigned here, and ties go to the earliest branch. For "Hello" SJIS, JIS, UTF7, UTF8
        ' and EUC all score 50 while UNICODE scores 0 for lack of a NUL byte, so the answer is
        ' "SJIS".
        If sjis >= sjis And sjis >= u And sjis >= length And sjis >= utf7 And sjis >= utf8 And sjis >= euc Then
            strEncode = "SJIS"
        ElseIf u >= sjis And u >= u And u >= length And u >= utf7 And u >= utf8 And u >= euc Then
            strEncode = "UNICODE"
        ElseIf length >= sjis And length >= u And length >= length And length >= utf7 And length >= utf8 And length >= euc Then
            strEncode = "JIS"
        ElseIf utf7 >= sjis And utf7 >= u And utf7 >= length And utf7 >= utf7 And utf7 >= utf8 And utf7 >= euc Then
            strEncode = "UTF7"
        ElseIf utf8 >= sjis And utf8 >= u And utf8 >= length And utf8 >= utf7 And utf8 >= utf8 And utf8 >= euc Then
            strEncode = "UTF8"
        ElseIf euc >= sjis And euc >= u And euc >= length And euc >= utf7 And euc >= utf8 And euc >= euc Then
            strEncode = "EUC"
        End If

        Return strEncode
    End Function
#Region "各エンコード判定"
    ''' <summary>
    ''' Scores Shift JIS. A lead byte 0x81–0x9F or 0xE0–0xEF followed by a trail byte 0x40–0x7E or
    ''' 0x80–0xFC earns 4 points for the pair. Half-width kana, ASCII and control bytes earn 1 each,
    ''' and anything else earns nothing. For 82 A0 41 the pair gives 4 and 0x41 gives 1: 500 / 6
    ''' rounds to 83.
    ''' </summary>
    Private Function JudgeSJIS(ByRef bytCode() As Byte, Optional ByVal fixFlag As Boolean = False) As Integer
        '**************************************************************
        'Shift JIS
        'Shift JISは以下の範囲。
        'ASCII          の範囲    : 0x20〜0x7E (0x5Cは「\」になる) （0x00～0x1Fの制御文字も入る）
        '1バイトカナ    の範囲    : 0xA1〜0xDF
        '2バイト目以降  の範囲    : 0x40〜0x7E (ASCIIと重複)  0x80〜0xFC

        Dim i As Long
        Dim lngJudgeScore As Long

        lngJudgeScore = 0
        Dim lngJudgeSize As Long

        lngJudgeSize = JUDGESIZEMAX - 1
        ' Caps the loop at the last index so short arrays are scanned in full without reading past
        ' their end.
        If lngJudgeSize > UBound(bytCode) Then lngJudgeSize = UBound(bytCode)

        ' SJISの文字コードに入る場合　  SJIS　Multi_ByteWeight　を加算
        'ASCIIコードに入る場合　SingleByteWeight　を加算
        ' どちらでもない場合は加算なし

        For i = 0 To lngJudgeSize

            ' A lead byte without a valid trail byte, or at the very end of the array, scores
            ' nothing, and the following byte is then judged on its own in the next pass.
            If (bytCode(i) >= &H81 And bytCode(i) <= &H9F) Or (bytCode(i) >= &HE0 And bytCode(i) <= &HEF) Then
                If i <= UBound(bytCode) - 1 Then
                    If (bytCode(i + 1) >= &H40 And bytCode(i + 1) <= &H7E) Or (bytCode(i + 1) >= &H80 And bytCode(i + 1) <= &HFC) Then
                        lngJudgeScore = lngJudgeScore + Multi_ByteWeight * 2
                        ' Stepping over the trail byte keeps a trail in 0x40–0x7E from being
                        ' counted again as an ASCII character.
                        i += 1

                    End If
                End If
            ElseIf bytCode(i) >= &HA1 And bytCode(i) <= &HDF Then
                lngJudgeScore = lngJudgeScore + SingleByteWeight
            ElseIf bytCode(i) >= &H20 And bytCode(i) <= &H7E Then
                '英数字の場合 SJISASCII
                lngJudgeScore = lngJudgeScore + SingleByteWeight
            ElseIf bytCode(i) >= &H0 And bytCode(i) <= &H1F Or bytCode(i) = &H7F Then
                lngJudgeScore = lngJudgeScore + SingleByteWeight
            End If
        Next i
        Try
            ' Divides by two points per scanned byte to get a percentage. CInt rounds halves to
            ' even. For an empty array the quotient is 0/0, and the Catch turns the failed
            ' conversion into 0.
            JudgeSJIS = CInt((lngJudgeScore * 100) / ((lngJudgeSize + 1) * 2))
        Catch ex As Exception
            JudgeSJIS = 0
        End Try
    End Function


    ''' <summary>
    ''' Scores ISO-2022-JP style text. Each of the six listed three-byte escapes earns 6 points and
    ''' sets curMode, which then decides how later bytes are scored. With fixFlag True the first
    ''' such escape returns JUDGEFIX at once.
    ''' </summary>
    Private Function JudgeJIS(ByRef bytCode() As Byte, Optional ByVal fixFlag As Boolean = False) As Integer
        'エスケープシーケンス
        '       ESC ( B     ASCII
        '       ESC ( J     JIS X 0201 ローマ字
        '       ESC ( I     JIS X 0201 片仮名
        '       ESC $ @     旧JIS漢字コード（JIS C 6226-1978）
        '       ESC $ B     JIS X 0208-1983
        '       ESC $ D     JIS X 0212-1990

        Dim i, lngJudgeScore, lngJudgeSize As Long
        ' Never assigned before the loop, so it starts at ctrl, the zero value of JISMODE.
        Dim curMode As JISMODE
        lngJudgeScore = 0

        lngJudgeSize = CInt(JUDGESIZEMAX - 1)
        If lngJudgeSize > UBound(bytCode) Then lngJudgeSize = UBound(bytCode)

        For i = 0 To lngJudgeSize

            ' An escape is only tested when two more bytes follow it. An ESC that starts no known
            ' sequence earns nothing, and the bytes after it are scored normally.
            If bytCode(i) = CShort(&H1B) Then '[ESC]
                If UBound(bytCode) - CInt(2) >= i Then
                    If (bytCode(i + 1) = &H28 And bytCode(i + 2) = &H42) Then 'ESC (B
                        curMode = JISMODE.asci

                        lngJudgeScore = lngJudgeScore + Multi_ByteWeight * 3

                        ' move following bytes
                        i = i + 2

                        ' Because every recognised escape returns here when fixFlag is True,
                        ' curMode never leaves ctrl during a call from JudgeCode. That score then
                        ' counts only bytes 0x00–0x7F other than ESC.
                        If fixFlag Then Return JUDGEFIX
                    ElseIf (bytCode(i + 1) = &H28 And bytCode(i + 2) = &H4A) Then 'ESC (J
                        curMode = JISMODE.roma
                        lngJudgeScore = lngJudgeScore + Multi_ByteWeight * 3
                        ' move following bytes
                        i = i + 2
                        If fixFlag Then Return JUDGEFIX

                    ElseIf (bytCode(i + 1) = &H28 And bytCode(i + 2) = &H49) Then 'ESC (I
                        curMode = JISMODE.kana
                        lngJudgeScore = lngJudgeScore + Multi_ByteWeight * 3
                        ' move following bytes
                        i = i + 2
                        If fixFlag Then Return JUDGEFIX
                    ElseIf (bytCode(i + 1) = &H24 And bytCode(i + 2) = &H40) Then 'ESC $ @
                        curMode = JISMODE.kanO
                        lngJudgeScore = lngJudgeScore + Multi_ByteWeight * 3
                        ' move following bytes
                        i = i + 2
                        If fixFlag Then Return JUDGEFIX

                    ElseIf (bytCode(i + 1) = &H24 And bytCode(i + 2) = &H42) Then 'ESC $ B
                        curMode = JISMODE.kanN
                        lngJudgeScore = lngJudgeScore + Multi_ByteWeight * 3
                        ' move following bytes
                        i = i + 2
                        If fixFlag Then Return JUDGEFIX
                    ElseIf (bytCode(i + 1) = &H24 And bytCode(i + 2) = &H44) Then 'ESC $ D
                        curMode = JISMODE.kanH
                        lngJudgeScore = lngJudgeScore + Multi_ByteWeight * 3
                        ' move following bytes
                        i = i + 2
                        If fixFlag Then Return JUDGEFIX
                    End If

                End If
            Else
                Select Case curMode
                    ' In these modes every byte 0x00–0x7F earns 1 point through one of the two
                    ' tests, and bytes 0x80 and above earn nothing.
                    Case JISMODE.ctrl, JISMODE.asci, JISMODE.roma
                        If bytCode(i) >= CShort(&H0) And bytCode(i) <= CShort(&H1F) Or bytCode(i) = CShort(&H7F) Then
                            lngJudgeScore = lngJudgeScore + SingleByteWeight
                        End If

                        If bytCode(i) >= CShort(&H20) And bytCode(i) <= CShort(&H7E) Then
                            lngJudgeScore = lngJudgeScore + SingleByteWeight
                        End If
                    Case JISMODE.kana
                        If bytCode(i) >= CShort(&H21) And bytCode(i) <= CShort(&H5F) Then
                            lngJudgeScore = lngJudgeScore + SingleByteWeight
                        End If

                    Case JISMODE.kanH, JISMODE.kanN, JISMODE.kanO
                        ' In a kanji mode the test checks that the current byte and the byte
                        ' before it both lie in 0x21–0x7E, then adds 4 and skips the next byte.
                        ' The last byte of the array is never tested.
                        If i <= UBound(bytCode) - 1 Then
                            If bytCode(i) >= CShort(&H21) And bytCode(i) <= CShort(&H7E) _
                            And bytCode(i - 1) >= CShort(&H21) And bytCode(i - 1) <= CShort(&H7E) Then
                                lngJudgeScore = lngJudgeScore + Multi_ByteWeight * 2
                                i = i + 1
                            End If
                        End If
                End Select
            End If

        Next i
        Try
            JudgeJIS = CInt((lngJudgeScore * 100) / ((lngJudgeSize + 1) * 2))
        Catch ex As Exception
            JudgeJIS = 0
        End Try

    End Function


    ''' <summary>
    ''' Scores EUC-JP. A pair of bytes 0xA1–0xFE, or 0x8E followed by 0xA1–0xDF, earns 4. 0x8F
    ''' followed by two bytes 0xA1–0xFE earns 6. ASCII and control bytes earn 1 each.
    ''' </summary>
    Private Function JudgeEUC(ByRef bytCode() As Byte, Optional ByVal fixFlag As Boolean = False) As Integer
        'EUC JISは以下の範囲。
        '1バイトカナ    の範囲    : 0x8E の後0xA1〜0xDF
        '補助漢字       の範囲    : 0x8F の後0xA1〜0xFE 2回

        Dim i, lngJudgeScore, lngJudgeSize As Long

        '0xA1〜0xFEは、2バイト文字の1バイト目と2バイト目でのみ利用可能。

        lngJudgeScore = 0
        lngJudgeSize = JUDGESIZEMAX - 1
        If lngJudgeSize > UBound(bytCode) Then lngJudgeSize = UBound(bytCode)

        For i = 0 To lngJudgeSize
            ' A 0x8E without a valid follower earns nothing, because the ElseIf chain ends here;
            ' the follower is judged on its own next.
            If bytCode(i) = CByte(&H8E) Then '//１バイトカナの範囲 0x8E – 0xA1 ~ 0xDF
                If i <= UBound(bytCode) - 1 Then
                    If bytCode(i + 1) >= CByte(&HA1) And bytCode(i + 1) <= CByte(&HDF) Then
                        lngJudgeScore = lngJudgeScore + Multi_ByteWeight * 2
                        i += 1
                    End If
                End If
            ElseIf bytCode(i) = CByte(&H8F) Then '// 0x8F – 0xA1 ~ 0xFE - 0xA1 ~ 0xFE
                ' The three-byte form needs two bytes after 0x8F; nearer the end 0x8F earns
                ' nothing.
                If i <= UBound(bytCode) - 2 Then
                    If (bytCode(i + 1) >= CByte(&HA1) And bytCode(i + 1) <= CByte(&HFE)) And _
                       (bytCode(i + 2) >= CByte(&HA1) And bytCode(i + 2) <= CByte(&HFE)) Then
                        lngJudgeScore = lngJudgeScore + Multi_ByteWeight * 3
                        i += 2

                    End If
                End If
            ElseIf bytCode(i) >= CByte(&HA1) And bytCode(i) <= CByte(&HFE) Then '// 通常の２バイト文字の範囲
                If i <= UBound(bytCode) - 1 Then
                    If bytCode(i + 1) >= CByte(&HA1) And bytCode(i + 1) <= CByte(&HFE) Then
                        lngJudgeScore = lngJudgeScore + Multi_ByteWeight * 2
                        i += 1

                    End If
                End If

            ElseIf bytCode(i) >= &H20 And bytCode(i) <= &H7E Then
                '//英数字の場合 EUCASCII
                lngJudgeScore = lngJudgeScore + SingleByteWeight
            ElseIf bytCode(i) >= CShort(&H0) And bytCode(i) <= CShort(&H1F) Or bytCode(i) = CShort(&H7F) Then
                lngJudgeScore = lngJudgeScore + SingleByteWeight
            End If
        Next i

        Try
            JudgeEUC = CInt((lngJudgeScore * 100) / ((lngJudgeSize + 1) * 2))
        Catch ex As Exception
            JudgeEUC = 0
        End Try
    End Function

    Private Function JudgeUNIBIG(ByRef bytCode() As Byte, Optional ByVal fixFlag As Boolean = False) As Integer
        Dim i, lngJudgeScore, lngJudgeSize As Long
        '// UNICODE_BIG

        lngJudgeScore = 0
        lngJudgeSize = JUDGESIZEMAX - 1
        If lngJudgeSize > UBound(bytCode) Then lngJudgeSize = UBound(bytCode)

        For i = 0 To lngJudgeSize
            ' The FE FF test runs only where a pair begins, so the mark is seen only at even
            ' offsets.
            If fixFlag Then
                If bytCode(i) = &HFE _
                   AndAlso i <= UBound(bytCode) - 1 _
                   AndAlso bytCode(i + 1) = &HFF Then
                    Return JUDGEFIX
                End If
            End If

            ' A trailing odd byte earns nothing but still counts in the divisor. For example,
            ' three bytes whose one pair earns 4 give 400 / 6, which rounds to 67.
            If i <= UBound(bytCode) - 1 Then
                ' The ranges below cover every byte value, so each complete pair either adds 4 or
                ' sets the score to 0 and ends the scan.
                If bytCode(i + 1) = CShort(0) Then
                    lngJudgeScore = lngJudgeScore + Multi_ByteWeight * 2
                ElseIf (bytCode(i + 1) >= CShort(&H1) And bytCode(i + 1) <= CShort(&H33)) Then
                    lngJudgeScore = lngJudgeScore + Multi_ByteWeight * 2
                ElseIf (bytCode(i + 1) >= CShort(&H34) And bytCode(i + 1) <= CShort(&H4D)) Then
                    ' One pair whose second byte falls in a rejected range discards all points
                    ' earned so far.
                    lngJudgeScore = 0
                    Exit For
                ElseIf (bytCode(i + 1) >= CShort(&H4E) And bytCode(i + 1) <= CShort(&H9F)) Then
                    lngJudgeScore = lngJudgeScore + Multi_ByteWeight * 2 '第一水準
                ElseIf (bytCode(i + 1) >= CShort(&HA0) And bytCode(i + 1) <= CShort(&HAB)) Then
                    lngJudgeScore = 0
                    Exit For
                ElseIf (bytCode(i + 1) >= CShort(&HAC) And bytCode(i + 1) <= CShort(&HD7)) Then
                    lngJudgeScore = 0
                    Exit For
                ElseIf (bytCode(i + 1) >= CShort(&HD8) And bytCode(i + 1) <= CShort(&HDF)) Then
                    lngJudgeScore = lngJudgeScore + Multi_ByteWeight * 2
                ElseIf (bytCode(i + 1) >= CShort(&HE0) And bytCode(i + 1) <= CShort(&HF7)) Then
                    lngJudgeScore = 0
                    Exit For
                ElseIf (bytCode(i + 1) >= CShort(&HF8) And bytCode(i + 1) <= CShort(&HFF)) Then
                    lngJudgeScore = lngJudgeScore + Multi_ByteWeight * 2
                End If
                i += 1
            End If
        Next i

        Try
            JudgeUNIBIG = CInt((lngJudgeScore * 100) / ((lngJudgeSize + 1) * 2))
        Catch ex As Exception
            JudgeUNIBIG = 0
        End Try

    End Function

    ''' <summary>
    ''' Scores little-endian UTF-16 with the same pair stepping and second-byte table as
    ''' JudgeUNIBIG, detecting FF FE only at even offsets. After the loop it sets the score to 0
    ''' when Array.IndexOf finds no zero byte anywhere in the whole array, not just in the window.
    ''' </summary>
    Private Function JudgeUNI(ByRef bytCode() As Byte, Optional ByVal fixFlag As Boolean = False) As Integer
        Dim i, lngJudgeScore, lngJudgeSize As Long
        ' UNICODE_LITTLE

        lngJudgeScore = 0

        lngJudgeSize = JUDGESIZEMAX - 1
        If lngJudgeSize > UBound(bytCode) Then lngJudgeSize = UBound(bytCode)

        For i = 0 To lngJudgeSize
            If fixFlag Then
                If bytCode(i) = &HFF _
                   AndAlso i <= UBound(bytCode) - 1 _
                   AndAlso bytCode(i + 1) = &HFE Then
                    Return JUDGEFIX
                End If
            End If

            ' For example 61 00 62 00 gives two pairs with second byte 0, earning 8 points over 4
            ' bytes, a score of 100.
            If i <= UBound(bytCode) - 1 Then
                If bytCode(i + 1) = CShort(0) Then

                    lngJudgeScore = lngJudgeScore + Multi_ByteWeight * 2
                ElseIf (bytCode(i + 1) >= CShort(&H1) And bytCode(i + 1) <= CShort(&H33)) Then
                    lngJudgeScore = lngJudgeScore + Multi_ByteWeight * 2
                ElseIf (bytCode(i + 1) >= CShort(&H34) And bytCode(i + 1) <= CShort(&H4D)) Then
                    lngJudgeScore = 0
                    Exit For
                ElseIf (bytCode(i + 1) >= CShort(&H4E) And bytCode(i + 1) <= CShort(&H9F)) Then
                    lngJudgeScore = lngJudgeScore + Multi_ByteWeight * 2 '第一水準
                ElseIf (bytCode(i + 1) >= CShort(&HA0) And bytCode(i + 1) <= CShort(&HAB)) Then
                    lngJudgeScore = 0
                    Exit For
                ElseIf (bytCode(i + 1) >= CShort(&HAC) And bytCode(i + 1) <= CShort(&HD7)) Then
                    lngJudgeScore = 0
                    Exit For
                ElseIf (bytCode(i + 1) >= CShort(&HD8) And bytCode(i + 1) <= CShort(&HDF)) Then
                    lngJudgeScore = lngJudgeScore + Multi_ByteWeight * 2
                ElseIf (bytCode(i + 1) >= CShort(&HE0) And bytCode(i + 1) <= CShort(&HF7)) Then
                    lngJudgeScore = 0
                    Exit For
                ElseIf (bytCode(i + 1) >= CShort(&HF8) And bytCode(i + 1) <= CShort(&HFF)) Then
                    lngJudgeScore = lngJudgeScore + Multi_ByteWeight * 2
                End If
                i += 1
            End If
        Next i
        ' Plain single-byte text has no NUL byte (its lowercase letters pass the ranges above as kanji),
        ' while UTF-16LE text has one in any ASCII character, a tab or a line end.
        If Array.IndexOf(bytCode, CByte(0)) < 0 Then lngJudgeScore = 0

        Try
            JudgeUNI = CInt((lngJudgeScore * 100) / ((lngJudgeSize + 1) * 2))
        Catch ex As Exception
            JudgeUNI = 0
        End Try

    End Function

    ''' <summary>
    ''' Scores UTF-7. Printable and control bytes outside a Base64 run earn 1 each. A run opened by
    ''' "+" earns nothing until its closing "-", and then earns two points per byte of the run,
    ''' counting both the "+" and the "-", if the run passes the length and padding tests.
    ''' </summary>
    Private Function JudgeUTF7(ByRef bytCode() As Byte, Optional ByVal fixFlag As Boolean = False) As Integer
        Dim i, lngJudgeScore, lngJudgeSize As Long
        ' intB64Len counts the "+" plus the Base64 characters of the current run. intB64PadMax is
        ' the number of bits left over after whole bytes, and intB64PadBit masks those low bits.
        Dim intB64Len, intB64PadMax, intB64PadBit As Long
        Dim bB64Flag As Boolean
        Dim lngB64Len As Long
        Dim strB64 As String

        strB64 = "ABCDEFGHIJKLMNOPQRSTUVWXYZ" & _
                 "abcdefghijklmnopqrstuvwxyz" & _
                 "0123456789+/"

        lngJudgeSize = JUDGESIZEMAX - 1
        If lngJudgeSize > UBound(bytCode) Then lngJudgeSize = UBound(bytCode)

        intB64Len = 0
        For i = 0 To lngJudgeSize
            ' Only a "+" outside a run opens one; inside a run "+" belongs to the Base64 alphabet
            ' and is handled as a data character.
            If bytCode(i) = CByte(&H2B) And bB64Flag = False Then
                '「+」はBase64へシフト
                intB64Len = 1
                bB64Flag = True '//Shift
            ElseIf bytCode(i) = CByte(&H2D) Then
                '「-」でBase64終了
                If intB64Len <= 0 Then
                    ' Outside a run intB64Len is 0, so a "-" here earns 1 point, the same as any
                    ' other ASCII byte.
                    intB64Len = intB64Len + 1
                    lngJudgeScore = lngJudgeScore + (intB64Len * SingleByteWeight)

                ElseIf intB64Len = 1 Then
                    '"+-"
                    intB64Len = intB64Len + 1
                    ' "+-" earns 4 points for its two bytes.
                    lngJudgeScore = lngJudgeScore + (intB64Len * SingleByteWeight * 2)

                ElseIf intB64Len >= 4 And intB64PadMax < 6 And _
                      (InStr(strB64, Chr(bytCode(i - 1))) - 1 And intB64PadBit) = 0 Then
                    'Base64終了　4文字以上で終わる　パディングのビットが0
                    intB64Len = intB64Len + 1
                    ' Needs at least three Base64 characters and a leftover of fewer than 6 bits,
                    ' and the last character's leftover bits must be zero. For "+AGE-" the length
                    ' is 4 and the leftover is 2 bits; 'E' has index 4, and 4 And 3 is 0, so the
                    ' run earns 10 points for 5 bytes.
                    lngJudgeScore = lngJudgeScore + (intB64Len * SingleByteWeight * 2)
                End If
                ' The run closes whether or not a test passed, so a run that fails every test
                ' leaves its "+", data and "-" unscored.
                intB64Len = 0
                bB64Flag = False

            ElseIf bB64Flag = True Then
                '+以降がBase64の場合
                'Base64文字列内である？
                If InStr(strB64, Chr(bytCode(i))) > 0 Then
                    ' The values are taken before the count grows. After k characters the leftover
                    ' is 6k minus the whole bytes times 8: k = 1, 2, 3 and 4 give 6, 4, 2 and 0
                    ' bits.
                    lngB64Len = CLng(Int(intB64Len * 6 / 8))
                    intB64PadMax = intB64Len * 6 - lngB64Len * 8
                    intB64PadBit = CLng((2 ^ intB64PadMax) - 1)
                    intB64Len = intB64Len + 1
                Else
                    ' Any other byte ends the run, and neither that byte nor the run earns points.
                    intB64Len = 0
                    bB64Flag = False
                End If
            ElseIf bytCode(i) >= CShort(&H20) And bytCode(i) <= CShort(&H7E) Then
                ' Reached only outside a run, where each printable ASCII byte, including a "+"
                ' that opened nothing, earns 1.
                lngJudgeScore = lngJudgeScore + SingleByteWeight
            ElseIf bytCode(i) >= CShort(&H0) And bytCode(i) <= CShort(&H1F) Or bytCode(i) = CShort(&H7F) Then
                lngJudgeScore = lngJudgeScore + SingleByteWeight
            End If
        Next i

        Try
            JudgeUTF7 = CInt((lngJudgeScore * 100) / ((lngJudgeSize + 1) * 2))
        Catch ex As Exception
            JudgeUTF7 = 0
        End Try

    End Function

    ''' <summary>
    ''' Scores UTF-8. A lead byte followed by the right number of continuation bytes 0x80–0xBF earns
    ''' two points per byte of the sequence. ASCII and control bytes earn 1 each. Stray continuation
    ''' bytes and broken sequences earn nothing.
    ''' </summary>
    Private Function JudgeUTF8(ByRef bytCode() As Byte, Optional ByVal fixFlag As Boolean = False) As Integer
        'UTF−8
        '0xxxxxxx   : 0x00〜0x7F　7ビットASCII
        '110xxxxx   : 0xC0〜0xDF　5ビット＋次のバイト(0x80-0xBF)
        '1110xxxx   : 0xE0〜0xEF　4ビット＋次の次のバイト(0x80-0xBF)
        '11110xxx   : 0xF0〜0xF7　3ビット＋次の次のバイト(0x80-0xBF)
        '111110xx   : 0xF8〜0xFB　2ビット＋次の次のバイト(0x80-0xBF)
        '1111110x   : 0xFC〜0xFD　1ビット＋次の次のバイト(0x80-0xBF)

        'RFC3629 http://www.ietf.org/rfc/rfc3629.txt
        ' UTF-8, a transformation format of ISO 10646


        Const UTF8_2BYTE As Integer = 4
        ' Each sequence constant equals twice its byte count, keeping every valid character at two
        ' points per byte.
        Const UTF8_3BYTE As Integer = 6
        Const UTF8_4BYTE As Integer = 8
        Const UTF8_5BYTE As Integer = 10
        Const UTF8_6BYTE As Integer = 12
        Dim i, lngJudgeScore, lngJudgeSize As Long

        lngJudgeScore = 0
        lngJudgeSize = JUDGESIZEMAX - 1
        If lngJudgeSize > UBound(bytCode) Then lngJudgeSize = UBound(bytCode)
        For i = 0 To lngJudgeSize
            '------ BOM (byte-order mark)付きUTF-8の処理 ------
            ' UTF-8のBOM(0xEF 0xBB 0xBF)
            If fixFlag Then
                ' With fixFlag True, EF BB BF at any position the loop lands on returns JUDGEFIX,
                ' not only at offset 0.
                If bytCode(i) = CByte(&HEF) _
                            AndAlso i <= UBound(bytCode) - 2 _
                            AndAlso (bytCode(i + 1) = CByte(&HBB) And bytCode(i + 2) = CByte(&HBF)) Then
                    Return JUDGEFIX
                End If
            End If
            ' ---------------------------------------------------
            '// 111111xx:6バイト文字
            If (bytCode(i) And CByte(&HFC)) = CByte(&HFC) Then
                ' The masks are tested widest first, so FC–FF is treated as a six-byte lead, F8–FB
                ' as five, F0–F7 as four, E0–EF as three and C0–DF as two. A lead too near the end
                ' of the array earns nothing.
                If i <= UBound(bytCode) - 5 Then
                    If (bytCode(i + 1) >= CByte(&H80) And bytCode(i + 1) <= CByte(&HBF)) And _
                       (bytCode(i + 2) >= CByte(&H80) And bytCode(i + 2) <= CByte(&HBF)) And _
                       (bytCode(i + 3) >= CByte(&H80) And bytCode(i + 3) <= CByte(&HBF)) And _
                       (bytCode(i + 4) >= CByte(&H80) And bytCode(i + 4) <= CByte(&HBF)) And _
                       (bytCode(i + 5) >= CByte(&H80) And bytCode(i + 5) <= CByte(&HBF)) Then
                        lngJudgeScore = lngJudgeScore + UTF8_6BYTE
                        i += 5
                    End If
                End If


                ' 11111000:5バイト文字
            ElseIf (bytCode(i) And CByte(&HF8)) = CByte(&HF8) Then '// 11111000
                If i <= UBound(bytCode) - 4 Then

                    If (bytCode(i + 1) >= CByte(&H80) And bytCode(i + 1) <= CByte(&HBF)) And _
                       (bytCode(i + 2) >= CByte(&H80) And bytCode(i + 2) <= CByte(&HBF)) And _
                       (bytCode(i + 3) >= CByte(&H80) And bytCode(i + 3) <= CByte(&HBF)) And _
                       (bytCode(i + 4) >= CByte(&H80) And bytCode(i + 4) <= CByte(&HBF)) Then
                        lngJudgeScore = lngJudgeScore + UTF8_5BYTE
                        i += 4
                    End If
                End If
                ' 11110000:4バイト文字
            ElseIf (bytCode(i) And CByte(&HF0)) = CByte(&HF0) Then
                If i <= UBound(bytCode) - 3 Then
                    If (bytCode(i + 1) >= CByte(&H80) And bytCode(i + 1) <= CByte(&HBF)) And _
                       (bytCode(i + 2) >= CByte(&H80) And bytCode(i + 2) <= CByte(&HBF)) And _
                       (bytCode(i + 3) >= CByte(&H80) And bytCode(i + 3) <= CByte(&HBF)) Then
                        lngJudgeScore = lngJudgeScore + UTF8_4BYTE
                        i += 3
                    End If
                End If
                ' 11100000:3バイト文字
            ElseIf (bytCode(i) And CByte(&HE0)) = CByte(&HE0) Then
                If i <= UBound(bytCode) - 2 Then
                    If (bytCode(i + 1) >= CByte(&H80) And bytCode(i + 1) <= CByte(&HBF)) And _
                       (bytCode(i + 2) >= CByte(&H80) And bytCode(i + 2) <= CByte(&HBF)) Then
                        ' For example E3 81 82 earns 6 points and the loop moves on to the byte
                        ' after 0x82.
                        lngJudgeScore = lngJudgeScore + UTF8_3BYTE
                        i += 2
                    End If
                End If
                '11000000:2バイト文字
            ElseIf (bytCode(i) And CByte(&HC0)) = CByte(&HC0) Then
                If i <= UBound(bytCode) - 1 Then
                    If (bytCode(i + 1) >= CByte(&H80) And bytCode(i + 1) <= CByte(&HBF)) Then
                        lngJudgeScore = lngJudgeScore + UTF8_2BYTE
                        i += 1
                    End If
                End If
                '00000000:１バイトASCII
            ElseIf bytCode(i) >= &H20 And bytCode(i) <= &H7E Then
                lngJudgeScore = lngJudgeScore + SingleByteWeight
            ElseIf bytCode(i) >= CShort(&H0) And bytCode(i) <= CShort(&H1F) Or bytCode(i) = CShort(&H7F) Then
                lngJudgeScore = lngJudgeScore + SingleByteWeight

            End If
        Next i
        Try
            ' For example 41 E3 81 82 gives 7 points over 4 bytes: 700 / 8 is 87.5, which CInt
            ' rounds to 88.
            JudgeUTF8 = CInt((lngJudgeScore * 100) / ((lngJudgeSize + 1) * 2))
        Catch ex As Exception
            JudgeUTF8 = 0
        End Try

    End Function
#End Region


    ''' <summary>
    ''' Shift state of the JIS scanner. ctrl is 0, so an unassigned curMode starts in it, and it
    ''' scores bytes the same way as asci and roma.
    ''' </summary>
    Private Enum JISMODE
        ctrl = 0
        asci = 1
        roma = 2
        kana = 3
        kanO = 4 ' JIS C 6226-1978
        kanN = 5 ' JIS X 0208-1983
        kanH = 6 ' JIS X 0212-1990　漢字
    End Enum

End Module
