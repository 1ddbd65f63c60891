' Provides string-based date helpers: month shifting, current-date formatting, completion of loose
' date input, and formatting in Gregorian or Japanese-era styles, plus substring, number-format,
' null-stripping and file-version utilities. FormatEraDate is the hub. FormatCurrentDate passes it
' the current time as a string, and when its input does not parse it calls NormalizeDate, which
' calls FormatCurrentDate(110) for the current year; that cycle ends because the current time
' always parses. The Take* and FormatNumber helpers do the slicing and padding underneath. Option
' Strict Off permits the implicit Integer/String conversions used throughout.
Option Strict Off
Option Explicit On

Namespace DateUtilities
Module DateHelpers

    '------------------------------------------------------------------------------
    'UDC:   AddMonthsFormatted()
    '関数名：前月／翌月
    '機能　：前月／翌月日付を計算する
    '戻り値：前月／翌月日付
    '備考　：
    '------------------------------------------------------------------------------
    Public Function AddMonthsFormatted(ByVal pCount As Integer, ByVal pDat As String) As String
        ' Returns an empty string for unparseable input; otherwise shifts by pCount months, where
        ' a negative count gives an earlier month.
        Dim sRet As String
        sRet = ""

        If IsDate(pDat) = False Then Return sRet
        Dim pDAD As Date
        pDAD = CType(pDat, Date)

        ' AddMonths clamps to the last valid day, so "2024/01/31" with pCount 1 gives 2024/02/29.
        ' In a custom format string, "/" is the culture's date separator.
        sRet = pDAD.AddMonths(pCount).ToString("yyyy/MM/dd")

        AddMonthsFormatted = sRet
    End Function

    '------------------------------------------------------------------------------
    'UDC:   FormatCurrentDate()
    '関数名：現在日付取得
    '機能　：現在日時を指定された形式で返す
    '戻り値：変換後の文字列
    '備考　：
    '------------------------------------------------------------------------------
    Public Function FormatCurrentDate(ByVal pMode As Integer) As String
        Dim sRet As String
        sRet = ""

        Dim sNow As String
        ' Converts the current time to a string so that FormatEraDate's normal parsing path
        ' handles it.
        sNow = CStr(Now)

        ' Any mode other than the five listed returns an empty string.
        Select Case pMode
            Case 0    'YYYY/MM/DD
                sRet = FormatEraDate(sNow, 0)
            Case 1    'YYYY/MM/DD HH:MM:SS
                sRet = FormatEraDate(sNow, 120)
            Case 10   'YYYY
                ' Mode 201 yields the 8-digit YYYYMMDD, so taking its first 4 characters gives the
                ' year.
                sRet = TakeLeft(FormatEraDate(sNow, 201), 4)
            Case 100  'YYYYMMDDHHMMSS
                sRet = FormatEraDate(sNow, 202)
            Case 110  'YYYYMMDD
                sRet = FormatEraDate(sNow, 201)
        End Select

        Return sRet
    End Function

    '------------------------------------------------------------------------------
    'UDC:   NormalizeDate()
    '関数名：日付補完
    '機能　：8桁／6桁／4桁の数字、または和暦7桁(H220529等)を日付に変換する
    '戻り値：YYYY/MM/DD形式の日付（変換できない場合は空文字）
    '備考　：
    '------------------------------------------------------------------------------
    Public Function NormalizeDate(ByVal pDat As String) As String
        Dim sThisYear As String
        ' Only the 4-digit MMDD case uses the current year. The call goes through FormatEraDate,
        ' which does not recurse again because the current time parses directly.
        sThisYear = TakeLeft(FormatCurrentDate(110), 4)

        Dim sRet As String
        sRet = ""

        Dim sWork As String

        ' Callers must pass a non-Nothing string, since the length check below dereferences pDat.
        ' Numeric input of any length other than 8, 6 or 4 returns an empty string.
        If IsNumeric(pDat) Then
            Select Case pDat.Length
                Case 8  'YYYYMMDD
                    ' "20240529" becomes "2024/05/29". TakeMiddle is 1-based, so position 5 is the
                    ' month.
                    sWork = TakeLeft(pDat, 4) & "/" & TakeMiddle(pDat, 5, 2) & "/" & TakeRight(pDat, 2)
                    If IsDate(sWork) Then
                        sRet = CDate(sWork).ToString("yyyy/MM/dd")
                    End If
                Case 6  'YYMMDD
                    ' "240529" becomes "24/05/29". CDate decides the century of the two-digit
                    ' year, and the output is always a 4-digit year.
                    sWork = TakeLeft(pDat, 2) & "/" & TakeMiddle(pDat, 3, 2) & "/" & TakeRight(pDat, 2)
                    If IsDate(sWork) Then
                        sRet = CDate(sWork).ToString("yyyy/MM/dd")
                    End If
                Case 4  'MMDD（年は当年）
                    sWork = sThisYear & "/" & TakeLeft(pDat, 2) & "/" & TakeRight(pDat, 2)
                    If IsDate(sWork) Then
                        sRet = CDate(sWork).ToString("yyyy/MM/dd")
                    End If
                ' Lengths 5 and 7 are accepted as numeric, but no date is produced, so the result
                ' stays empty.
                Case 5, 7
            End Select
        ElseIf pDat.Length = 7 Then
            '和暦(Ｏyymmdd)
            sWork = TakeLeft(pDat, 1)
            ' Covers 7-character input whose first letter is an era initial (case-insensitive) and
            ' whose remaining 6 characters are numeric.
            If (StrConv(sWork, VbStrConv.Uppercase) = "H" Or StrConv(sWork, VbStrConv.Uppercase) = "S" Or StrConv(sWork, VbStrConv.Uppercase) = "T" Or StrConv(sWork, VbStrConv.Uppercase) = "M") AndAlso IsNumeric(TakeRight(pDat, 6)) Then
                ' "H220529" becomes "H22/05/29". A result is produced only if the current
                ' culture's IsDate/CDate accept that era-prefixed form; otherwise the return value
                ' stays empty.
                sWork = sWork & TakeMiddle(pDat, 2, 2) & "/" & TakeMiddle(pDat, 4, 2) & "/" & TakeRight(pDat, 2)
                If IsDate(sWork) Then
                    sRet = CDate(sWork).ToString("yyyy/MM/dd")
                End If
            End If
        End If

        Return sRet
    End Function

    '------------------------------------------------------------------------------
    'UDC:   FormatEraDate()
    '関数名：和暦西暦変換
    '機能　：日付を指定された西暦／和暦の形式に変換する
    '戻り値：変換後の文字列
    '備考　：
    '------------------------------------------------------------------------------
    Public Function FormatEraDate(ByVal pDat As String, ByVal pIDX As Integer) As String
        Dim sNen As String
        Dim pTmp As String
        Dim wDat As Date
        Dim sWareki As String
        Dim iNen As Integer

        Dim sRet As String

        sRet = ""

        ' Appending a space before trimming makes Nothing and whitespace-only input both return an
        ' empty string, without dereferencing a null.
        If Trim(pDat & Space(1)) = "" Then Return sRet

        If IsDate(pDat) = False Then
            ' Loose input such as "20240529" or "0529" is first completed to YYYY/MM/DD. If
            ' completion fails, the result is an empty string.
            pDat = NormalizeDate(pDat)
            If pDat = "" Then
                Return sRet
            End If
        End If

        ' Re-checks after NormalizeDate, which only ever returns "" or a YYYY/MM/DD string.
        If IsDate(pDat) = False Then Return sRet
        wDat = CType(pDat, DateTime)
        ' A fixed 14-digit string that every format below slices by position: 0-3 year, 4-5 month,
        ' 6-7 day, 8-9 hour, 10-11 minute, 12-13 second.
        sNen = wDat.ToString("yyyyMMddHHmmss")

        '平成(1989/01/08): "20190430" < ≦ 令和(2019/05/01～)
        If sNen.Substring(0, 8) > "20190430" Then
            sWareki = "R"
            pTmp = "令和"
            ' The era year comes from the Gregorian year alone. For 2024 it is 2024-2018=6,
            ' written as "06" by the two-digit formats.
            iNen = Fix(sNen.Substring(0, 4)) - 2018
            '昭和(1926/12/24): "19890107" < ≦ 平成(1989/01/08～)
        ElseIf sNen.Substring(0, 8) > "19890107" Then
            sWareki = "H"
            pTmp = "平成"
            iNen = Fix(sNen.Substring(0, 4)) - 1988
            '大正(1912/07/29): "19261224" < ≦ 昭和(1926/12/25～)
        ElseIf sNen.Substring(0, 8) > "19261224" Then
            sWareki = "S"
            pTmp = "昭和"
            iNen = Fix(sNen.Substring(0, 4)) - 1925
            '明治(1868/10/22): "19120729" < ≦ 大正(1912/07/30～)
        ElseIf sNen.Substring(0, 8) > "19120729" Then
            sWareki = "T"
            pTmp = "大正"
            iNen = Fix(sNen.Substring(0, 4)) - 1911
            '"18681022" < ≦ 明治(1868/10/23～)
        ElseIf sNen.Substring(0, 8) > "18681022" Then
            sWareki = "M"
            pTmp = "明治"
            iNen = Fix(sNen.Substring(0, 4)) - 1867
        Else
            ' Dates on or before 1868/10/22 get iNen 0. Each era-style format below then falls
            ' back to a Gregorian form.
            sWareki = ""
            pTmp = ""
            iNen = 0
        End If

        ' Any pIDX not listed returns an empty string.
        Select Case pIDX
            Case 0    'YYYY/MM/DD
                sRet = sNen.Substring(0, 4) & "/" & sNen.Substring(4, 2) & "/" & sNen.Substring(6, 2)
            Case 1    'YY/MM/DD
                sRet = sNen.Substring(2, 2) & "/" & sNen.Substring(4, 2) & "/" & sNen.Substring(6, 2)
            Case 2    'Oyy/MM/DD
                If iNen > 0 Then
                    ' For 2024/05/29 this gives "R06/05/29".
                    sRet = sWareki & iNen.ToString("00") & "/" & sNen.Substring(4, 2) & "/" & sNen.Substring(6, 2)
                Else
                    wDat = CType(pDat, DateTime)
                    sRet = wDat.ToString("yyyy/MM/dd")
                End If
            Case 3    'Ｏｏyy/MM/DD
                If iNen > 0 Then
                    sRet = pTmp & iNen.ToString("00") & "/" & sNen.Substring(4, 2) & "/" & sNen.Substring(6, 2)
                Else
                    sRet = sNen.Substring(0, 4) & "/" & sNen.Substring(4, 2) & "/" & sNen.Substring(6, 2)
                End If
            Case 10   'YYYY年MM月DD日
                sRet = sNen.Substring(0, 4) & "年" & sNen.Substring(4, 2) & "月" & sNen.Substring(6, 2) & "日"
            Case 11   'YY年MM月DD日
                sRet = sNen.Substring(2, 2) & "年" & sNen.Substring(4, 2) & "月" & sNen.Substring(6, 2) & "日"
            Case 12   'Oyy年MM月DD日
                If iNen > 0 Then
                    sRet = sWareki & iNen.ToString("00") & "年" & sNen.Substring(4, 2) & "月" & sNen.Substring(6, 2) & "日"
                Else
                    sRet = sNen.Substring(2, 2) & "年" & sNen.Substring(4, 2) & "月" & sNen.Substring(6, 2) & "日"
                End If
            Case 13   'Ｏｏyy年MM月DD日
                If iNen > 0 Then
                    sRet = pTmp & iNen.ToString("00") & "年" & sNen.Substring(4, 2) & "月" & sNen.Substring(6, 2) & "日"
                Else
                    sRet = sNen.Substring(2, 2) & "年" & sNen.Substring(4, 2) & "月" & sNen.Substring(6, 2) & "日"
                End If
            Case 14   'Ｏｏyy年 M月 D日（ゼロサプレス）
                If iNen > 0 Then
                    ' Zero suppression: FormatNumber("05","0") gives "5", prefixing two spaces
                    ' gives "  5", and taking the right 2 gives " 5". Each part is therefore
                    ' left-padded with a space to width 2.
                    sRet = pTmp & TakeRight(Space(2) & FormatNumber(iNen.ToString("00"), "0"), 2) & "年" & TakeRight(Space(2) & FormatNumber(sNen.Substring(4, 2), "0"), 2) & "月" & TakeRight(Space(2) & FormatNumber(sNen.Substring(6, 2), "0"), 2) & "日"
                Else
                    sRet = sNen.Substring(2, 2) & "年" & TakeRight(Space(2) & FormatNumber(sNen.Substring(4, 2), "0"), 2) & "月" & TakeRight(Space(2) & FormatNumber(sNen.Substring(6, 2), "0"), 2) & "日"
                End If
            Case 15   'YYYY年 M月 D日（ゼロサプレス）
                sRet = sNen.Substring(0, 4) & "年" & TakeRight(Space(2) & FormatNumber(sNen.Substring(4, 2), "0"), 2) & "月" & TakeRight(Space(2) & FormatNumber(sNen.Substring(6, 2), "0"), 2) & "日"
            Case 22   'OyyMMDD
                If iNen > 0 Then
                    sRet = sWareki & iNen.ToString("00") & sNen.Substring(4, 2) & sNen.Substring(6, 2)
                Else
                    sRet = sNen.Substring(2, 2) & sNen.Substring(4, 2) & sNen.Substring(6, 2) & "日"
                End If
            Case 110  'YYYY年MM月DD日 HH:MM:SS
                sRet = sNen.Substring(0, 4) & "年" & sNen.Substring(4, 2) & "月" & sNen.Substring(6, 2) & "日 " & sNen.Substring(8, 2) & ":" & sNen.Substring(10, 2) & ":" & sNen.Substring(12, 2)
            Case 111  'YY年MM月DD日 HH:MM:SS
                sRet = sNen.Substring(2, 2) & "年" & sNen.Substring(4, 2) & "月" & sNen.Substring(6, 2) & "日 " & sNen.Substring(8, 2) & ":" & sNen.Substring(10, 2) & ":" & sNen.Substring(12, 2)
            Case 112  'Oyy年MM月DD日 HH:MM:SS
                If iNen > 0 Then
                    sRet = sWareki & iNen.ToString("00") & "年" & sNen.Substring(4, 2) & "月" & sNen.Substring(6, 2) & "日 " & sNen.Substring(8, 2) & ":" & sNen.Substring(10, 2) & ":" & sNen.Substring(12, 2)
                Else
                    sRet = sNen.Substring(0, 4) & "年" & sNen.Substring(4, 2) & "月" & sNen.Substring(6, 2) & "日 " & sNen.Substring(8, 2) & ":" & sNen.Substring(10, 2) & ":" & sNen.Substring(12, 2)
                End If
            Case 113  'Ｏｏyy年MM月DD日 HH:MM:SS
                If iNen > 0 Then
                    sRet = pTmp & iNen.ToString("00") & "年" & sNen.Substring(4, 2) & "月" & sNen.Substring(6, 2) & "日 " & sNen.Substring(8, 2) & ":" & sNen.Substring(10, 2) & ":" & sNen.Substring(12, 2)
                Else
                    sRet = sNen.Substring(0, 4) & "年" & sNen.Substring(4, 2) & "月" & sNen.Substring(6, 2) & "日 " & sNen.Substring(8, 2) & ":" & sNen.Substring(10, 2) & ":" & sNen.Substring(12, 2)
                End If
            Case 120  'YYYY/MM/DD HH:MM:SS
                sRet = sNen.Substring(0, 4) & "/" & sNen.Substring(4, 2) & "/" & sNen.Substring(6, 2) & " " & sNen.Substring(8, 2) & ":" & sNen.Substring(10, 2) & ":" & sNen.Substring(12, 2)
            Case 121  'YY/MM/DD HH:MM:SS
                sRet = sNen.Substring(2, 2) & "/" & sNen.Substring(4, 2) & "/" & sNen.Substring(6, 2) & " " & sNen.Substring(8, 2) & ":" & sNen.Substring(10, 2) & ":" & sNen.Substring(12, 2)
            Case 122  'Oyy/MM/DD HH:MM:SS
                If iNen > 0 Then
                    sRet = sWareki & iNen.ToString("00") & "/" & sNen.Substring(4, 2) & "/" & sNen.Substring(6, 2) & " " & sNen.Substring(8, 2) & ":" & sNen.Substring(10, 2) & ":" & sNen.Substring(12, 2)
                Else
                    sRet = sNen.Substring(0, 4) & "/" & sNen.Substring(4, 2) & "/" & sNen.Substring(6, 2) & " " & sNen.Substring(8, 2) & ":" & sNen.Substring(10, 2) & ":" & sNen.Substring(12, 2)
                End If
            Case 123  'Ｏｏyy/MM/DD HH:MM:SS
                If iNen > 0 Then
                    sRet = pTmp & iNen.ToString("00") & "/" & sNen.Substring(4, 2) & "/" & sNen.Substring(6, 2) & " " & sNen.Substring(8, 2) & ":" & sNen.Substring(10, 2) & ":" & sNen.Substring(12, 2)
                Else
                    sRet = sNen.Substring(0, 4) & "/" & sNen.Substring(4, 2) & "/" & sNen.Substring(6, 2) & " " & sNen.Substring(8, 2) & ":" & sNen.Substring(10, 2) & ":" & sNen.Substring(12, 2)
                End If
            Case 201  '純粋に西暦年月日の８バイトのみ
                ' Mode 201 is the plain YYYYMMDD form, which FormatCurrentDate uses for modes 10
                ' and 110.
                sRet = sNen.Substring(0, 8)
            Case 202  'YYYYMMDDHHMMSS
                sRet = sNen
            Case 203  'Ｏｏyy
                If iNen > 0 Then
                    sRet = pTmp & iNen.ToString("00")
                Else
                    sRet = sNen.Substring(2, 2)
                End If
            Case 204  'YYYY
                sRet = sNen.Substring(0, 4)
            Case 212  'Oyy年MM月
                If iNen > 0 Then
                    sRet = sWareki & iNen.ToString("00") & "年" & sNen.Substring(4, 2) & "月"
                Else
                    sRet = sNen.Substring(2, 2) & "年" & sNen.Substring(4, 2) & "月"
                End If
            Case 213  'yy
                If iNen > 0 Then
                    ' Returns only the two-digit era year, with no era prefix.
                    sRet = iNen.ToString("00")
                Else
                    sRet = sNen.Substring(2, 2)
                End If
            Case 214  'Oyy/MM
                If iNen > 0 Then
                    sRet = sWareki & iNen.ToString("00") & "/" & sNen.Substring(4, 2)
                Else
                    wDat = CType(pDat, DateTime)
                    sRet = wDat.ToString("yyyy/MM")
                End If
        End Select
        Return sRet

    End Function

    ''' <summary>
    ''' Has an empty body, so calling it has no effect.
    ''' </summary>
    Public Sub Noop(pDummy As String)

    End Sub

    '------------------------------------------------------------------------------
    'UDC:   FormatNumber()
    '関数名：数値書式変換
    '機能　：数値文字列を指定された書式で整形する
    '戻り値：整形後の文字列（数値でない場合は空文字）
    '備考　：
    '------------------------------------------------------------------------------
    Public Function FormatNumber(ByRef pDat1 As String, ByRef pZero As String) As String
        '未定義値
        FormatNumber = ""

        ' Nothing, empty or whitespace-only input returns an empty string, because the appended
        ' space makes Nothing safe to trim.
        Select Case True
            Case Trim(pDat1 & Space(1)) = "" 'pDat1
                Exit Function
        End Select

        If Not IsNumeric(pDat1) Then
            Exit Function
        End If

        ' pZero is a Format pattern. With "000", a value of 7 gives "007", and a value of 1234
        ' keeps all four digits. The ByRef arguments are not modified.
        FormatNumber = Format(CDbl(pDat1), pZero)
    End Function


    '------------------------------------------------------------------------------
    'UDC:   TakeRight()
    '関数名：Right()
    '機能　：右からｎ文字分取り出し
    '戻り値：取り出した文字列
    '備考　：
    '------------------------------------------------------------------------------
    Public Function TakeRight(ByVal pDat1 As String, ByVal pDat2 As Integer) As String
        Dim sData As String

        'データの長さが0であるか文字数が指定なし(0以下)の場合、事前リターン
        If Len(pDat1) = 0 Or pDat2 <= 0 Then Return ""

        'データより大きい数値が指定された場合、データの長さを設定
        If pDat2 > Len(pDat1) Then
            ' Clamping means an oversized count returns the whole string rather than throwing. For
            ' example, TakeRight("ab", 5) returns "ab".
            pDat2 = Len(pDat1)
        End If

        sData = pDat1
        sData = sData.Substring(sData.Length - pDat2, pDat2)

        TakeRight = sData
    End Function

    '------------------------------------------------------------------------------
    'UDC:   TakeLeft()
    '関数名：Left()
    '機能　：左からｎ文字分取り出し
    '戻り値：取り出した文字列
    '備考　：
    '------------------------------------------------------------------------------
    Public Function TakeLeft(ByVal pDat1 As String, ByVal pDat2 As Integer) As String
        Dim sData As String

        ' データの長さが0であるか文字数が指定なし(0以下)の場合、事前リターン。
        If Len(pDat1) = 0 Or pDat2 <= 0 Then Return ""

        ' データより大きい数値が指定された場合、データの長さを設定
        If pDat2 > Len(pDat1) Then
            ' Like TakeRight, an oversized count returns the whole string. For example,
            ' TakeLeft("ab", 5) returns "ab".
            pDat2 = Len(pDat1)
        End If

        sData = pDat1
        sData = sData.Substring(0, pDat2)

        TakeLeft = sData
    End Function

    '------------------------------------------------------------------------------
    'UDC:   TakeMiddle()
    '関数名：Mid()
    '機能　：ｎ文字目からｎ文字取り出し
    '戻り値：取り出した文字列
    '備考　：
    '------------------------------------------------------------------------------
    Public Function TakeMiddle(ByVal pDat1 As String, ByVal pStr As Integer, ByVal pCnt As Integer) As String
        Dim sData As String

        ' データの長さが0であるか文字数が指定なし(0以下)または開始位置が長さを越える場合、事前リターン。
        If Len(pDat1) = 0 Or pCnt <= 0 Or pStr > Len(pDat1) Then Return ""

        ' データより大きい数値が指定された場合、データの長さを設定
        If pCnt > Len(pDat1) - pStr + 1 Then
            ' Clamps the count to the characters remaining from pStr. For "20240529", start 7 and
            ' count 5 give a count of 2, so the result is "29".
            pCnt = Len(pDat1) - pStr + 1
        End If

        sData = pDat1
        ' Converts the 1-based start to the 0-based Substring index. TakeMiddle("20240529", 5, 2)
        ' returns "05".
        sData = sData.Substring(pStr - 1, pCnt)

        TakeMiddle = sData
    End Function


    '------------------------------------------------------------------------------
    'UDC:   ReverseWithoutNulls()
    '関数名：NULL文字除去
    '機能　：NULL文字を取り除いた文字列を返す
    '戻り値：NULL文字を取り除いた文字列
    '備考　：
    '------------------------------------------------------------------------------
    Public Function ReverseWithoutNulls(ByRef pStr As String) As String
        Dim MojiSuu As Integer
        Dim iDX As Integer
        Dim sData As String
        Dim sData2 As String


        ReverseWithoutNulls = ""
        ' 例外を無視
        On Error Resume Next

        MojiSuu = Len(pStr)

        '文字数整合性チェック
        If MojiSuu <= 0 Then  ' 空文字の場合
            Exit Function
        End If

        sData2 = ""
        ' Scans from the last character to the first and prepends each kept character, so the
        ' original order is preserved. "A" & vbNullChar & "B" gives "AB".
        For iDX = MojiSuu To 1 Step -1
            sData = ""
            'NULL文字以外を連結する
            If Mid(pStr, iDX, 1) <> vbNullChar Then
                sData = Mid(pStr, iDX, 1)
                sData2 = sData & sData2
            End If
        Next

        ReverseWithoutNulls = sData2
    End Function

    '------------------------------------------------------------------------------
    'UDC:   GetVersionLabel()
    '関数名：バージョン取得
    '機能　：自プロジェクトのバージョン
    '戻り値：自プロジェクトのバージョン
    '備考　：
    '------------------------------------------------------------------------------
    Public Function GetVersionLabel(ByVal pMode As Integer) As String
        GetVersionLabel = ""

        Dim Titl As String
        Dim Maj As String, Min As String, Rev As String, Build As String

        Titl = App.Hosting.MyServices2.Application.Info.Title


        ' Reads the file version of the running executable, whose path is built as the application
        ' directory, a backslash, the assembly name and ".exe".
        Dim fv As System.Diagnostics.FileVersionInfo = _
            System.Diagnostics.FileVersionInfo.GetVersionInfo(App.Hosting.MyServices2.Application.Info.DirectoryPath & "\" & App.Hosting.MyServices2.Application.Info.AssemblyName & ".exe")

        ' The Integer version parts are stored as strings through implicit conversion.
        Maj = fv.FileMajorPart
        Min = fv.FileMinorPart
        Rev = fv.FileBuildPart
        Build = fv.FilePrivatePart

        Dim sVersion As String
        ' Mode 0 gives "Title(Ver.1.2.3.4)", mode 2 gives "Ver.1.2.3.4", and every other mode
        ' except 1 gives the bare file version.
        Select Case pMode
            Case 0 'タイトル(Ver.x.x.x.x)
                sVersion = Titl & "(Ver." & fv.FileVersion & ")"
            Case 1
                sVersion = ""
                If IsNumeric(Trim(Maj & Space(1))) Then
                    sVersion = sVersion & FormatNumber(Maj, "000")
                End If

                If IsNumeric(Trim(Min & Space(1))) Then
                    sVersion = sVersion & FormatNumber(Min, "000")
                Else
                    sVersion = sVersion & "000"
                End If

                If IsNumeric(Trim(Rev & Space(1))) Then
                    sVersion = sVersion & FormatNumber(Rev, "000")
                Else
                    sVersion = sVersion & "000"
                End If

                If IsNumeric(Trim(Build & Space(1))) Then
                    sVersion = sVersion & FormatNumber(Build, "000")
                Else
                    sVersion = sVersion & "000"
                End If
                Exit Select
            Case 2
                sVersion = "Ver." & fv.FileVersion
            Case Else
                sVersion = fv.FileVersion
        End Select

        GetVersionLabel = sVersion
    End Function

    '------------------------------------------------------------------------------
    'UDC:   LoadFileVersionParts()
    '関数名：指定されたAssemblyのバージョンを返す
    '機能　：指定されたAssemblyのバージョンを返す
    '戻り値：指定されたAssemblyのバージョン
    '備考　：
    '------------------------------------------------------------------------------
    Public MajorVersion As String
    Public MinorVersion As String
    Public BuildVersion As String
    Public PrivateVersion As String

    ''' <summary>
    ''' Fills the shared MajorVersion, MinorVersion, BuildVersion and PrivateVersion fields and
    ''' returns the full version string. The fields hold only the most recent call's values, so
    ''' callers must read them right after calling.
    ''' </summary>
    Public Function LoadFileVersionParts(pAssemblyFile As String) As String
        LoadFileVersionParts = ""
        ' Every call resets the fields to "000" first, so a missing file leaves "000" in each
        ' field and returns an empty string.
        MajorVersion = "000"
        MinorVersion = "000"
        BuildVersion = "000"
        PrivateVersion = "000"
        If Dir(pAssemblyFile) = "" Then Exit Function

        Dim FileVersion As System.Diagnostics.FileVersionInfo = _
            System.Diagnostics.FileVersionInfo.GetVersionInfo(pAssemblyFile)

        ' On success the fields hold unpadded numbers (for example "1", not "001"). Only the
        ' not-found path leaves them as "000".
        MajorVersion = FileVersion.FileMajorPart
        MinorVersion = FileVersion.FileMinorPart
        BuildVersion = FileVersion.FileBuildPart
        PrivateVersion = FileVersion.FilePrivatePart
        LoadFileVersionParts = FileVersion.FileVersion
    End Function
End Module
End Namespace
